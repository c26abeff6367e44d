namespace DataAccessHandler
{
    // The marker interface that every entity class of Mode implements. It has an assembly of its
    // own: the VB parts read names without regard to case, and a namespace DataAccessHandler that
    // they could see would hide Servicios.dataAccessHandler from them.
    public interface IEntity<T>
    {
    }
}
