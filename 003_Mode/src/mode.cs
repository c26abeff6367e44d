/*
 * Defines plain data classes whose properties each read and write one private field, with no
 * checks or logic. Each class implements IEntity with itself as the type argument. Every property
 * carries a DisplayName and a Category of "Column", which System.ComponentModel consumers such as
 * property grids and data-binding controls read through TypeDescriptor. Several classes repeat a
 * property name with the same type, such as NULI as a double, NUCO as a string or TIPO as a long,
 * so a value taken from one class can be compared with another's without conversion. Nothing here
 * rejects nulls, zeros or out-of-range numbers; whatever code fills these objects decides what
 * they hold.
 */
using System;
using System.ComponentModel;

using DataAccessHandler;

namespace Mode
{
    /// <summary>
    /// Pairs a double NURE with a string REFE; CL_REFE carries a NURE of the same name and type, so
    /// values from both classes compare directly.
    /// </summary>
    public class REFERENC : IEntity<REFERENC>
    {
        /// <summary>
        /// A double field starts at 0 on a new instance, so a value that was never set reads the
        /// same as a stored zero.
        /// </summary>
        private double _NURE;
        [DisplayName("NURE")]
        [Category("Column")]
        public double NURE
        {
            get { return _NURE; }
            set { _NURE = value; }
        }

        /// <summary>
        /// String fields start as null, not empty, so code that reads REFE must handle null as well
        /// as empty text.
        /// </summary>
        private string _REFE;
        [DisplayName("Referencia")]
        [Category("Column")]
        public string REFE
        {
            get { return _REFE; }
            set { _REFE = value; }
        }

    }
    /// <summary>
    /// Holds two long numbers, NUFO and idForm, plus a string NOMB. Both longs start at 0.
    /// LIBROS.FORM is also a long, so its values compare with these without a cast.
    /// </summary>
    public class FORMATOS : IEntity<FORMATOS>
    {
        private long _NUFO;
        [DisplayName("NUFO")]
        [Category("Column")]
        public long NUFO
        {
            get { return _NUFO; }
            set { _NUFO = value; }
        }

        private string _NOMB;
        [DisplayName("Nombre")]
        [Category("Column")]
        public string NOMB
        {
            get { return _NOMB; }
            set { _NOMB = value; }
        }
        private long _idForm;
        [DisplayName("Nombre")]
        [Category("Column")]
        public long idForm
        {
            get { return _idForm; }
            set { _idForm = value; }
        }
    }
    /// <summary>
    /// Carries NULI, AUTO and TITU with the same names and types as the matching properties of
    /// LIBROS, so rows of the two classes can be matched on NULI.
    /// </summary>
    public class ADAPTACIONES : IEntity<ADAPTACIONES>
    {
        private double _NULI;
        [DisplayName("NULI")]
        [Category("Column")]
        public double NULI
        {
            get { return _NULI; }
            set { _NULI = value; }
        }

        private string _AUTO;
        [DisplayName("Autor")]
        [Category("Column")]
        public string AUTO
        {
            get { return _AUTO; }
            set { _AUTO = value; }
        }

        private string _TITU;
        [DisplayName("Tirulo")]
        [Category("Column")]
        public string TITU
        {
            get { return _TITU; }
            set { _TITU = value; }
        }

    }
    /// <summary>
    /// Has the same five properties, with the same names and types, as ARCHPRES. The two classes
    /// share no base type in this file, so a change to one does not carry over to the other.
    /// </summary>
    public class ALUMNOS : IEntity<ALUMNOS>
    {
        private double _NULI;
        [DisplayName("NULI")]
        [Category("Column")]
        public double NULI
        {
            get { return _NULI; }
            set { _NULI = value; }
        }

        /// <summary>
        /// NUSO is a double like NULI, so both numeric columns here start at 0 and accept
        /// fractional values; nothing in the property limits them to whole numbers.
        /// </summary>
        private double _NUSO;
        [DisplayName("NUSO")]
        [Category("Column")]
        public double NUSO
        {
            get { return _NUSO; }
            set { _NUSO = value; }
        }

        /// <summary>
        /// CURS is text here, while CURSOS keys on a long NUCU, so comparing a course value across
        /// those classes needs a conversion chosen by the caller.
        /// </summary>
        private string _CURS;
        [DisplayName("Curso")]
        [Category("Column")]
        public string CURS
        {
            get { return _CURS; }
            set { _CURS = value; }
        }

        /// <summary>
        /// DateTime is a value type and cannot be null, so FEDE and FEPE both read
        /// DateTime.MinValue on a new instance until assigned; an unset date is only detectable by
        /// comparing against that value.
        /// </summary>
        private DateTime _FEDE;
        [DisplayName("FEDE")]
        [Category("Column")]
        public DateTime FEDE
        {
            get { return _FEDE; }
            set { _FEDE = value; }
        }

        private DateTime _FEPE;
        [DisplayName("FEPE")]
        [Category("Column")]
        public DateTime FEPE
        {
            get { return _FEPE; }
            set { _FEPE = value; }
        }
    }
    /// <summary>
    /// Mirrors ALUMNOS property for property, so code written for one shape works for the other
    /// only if it goes through names or descriptors rather than the class type.
    /// </summary>
    public class ARCHPRES : IEntity<ARCHPRES>
    {
        private double _NULI;
        [DisplayName("NULI")]
        [Category("Column")]
        public double NULI
        {
            get { return _NULI; }
            set { _NULI = value; }
        }

        private double _NUSO;
        [DisplayName("NUSO")]
        [Category("Column")]
        public double NUSO
        {
            get { return _NUSO; }
            set { _NUSO = value; }
        }

        private string _CURS;
        [DisplayName("Curso")]
        [Category("Column")]
        public string CURS
        {
            get { return _CURS; }
            set { _CURS = value; }
        }

        /// <summary>
        /// Same as in ALUMNOS, FEDE and FEPE default to DateTime.MinValue when never set.
        /// </summary>
        private DateTime _FEDE;
        [DisplayName("FEDE")]
        [Category("Column")]
        public DateTime FEDE
        {
            get { return _FEDE; }
            set { _FEDE = value; }
        }

        private DateTime _FEPE;
        [DisplayName("FEPE")]
        [Category("Column")]
        public DateTime FEPE
        {
            get { return _FEPE; }
            set { _FEPE = value; }
        }
    }
    /// <summary>
    /// Follows the FORMATOS shape: a long number, a string NOMB and a second long identifier, all
    /// starting at 0 or null on a new instance.
    /// </summary>
    public class CALIFICACION : IEntity<CALIFICACION>
    {
        private long _NUCA;
        [DisplayName("NUCA")]
        [Category("Column")]
        public long NUCA
        {
            get { return _NUCA; }
            set { _NUCA = value; }
        }

        private string _NOMB;
        [DisplayName("Nombre")]
        [Category("Column")]
        public string NOMB
        {
            get { return _NOMB; }
            set { _NOMB = value; }
        }
        private long _idCali;
        [DisplayName("IdCali")]
        [Category("Column")]
        public long idCali
        {
            get { return _idCali; }
            set { _idCali = value; }
        }
    }
    /// <summary>
    /// NUCO is a string, not a number, so a code keeps leading zeros, dots or letters exactly as
    /// assigned, and sorting it orders by text, so "10" comes before "9". CDU and GALLEGO have the
    /// same two properties.
    /// </summary>
    public class CATALAN : IEntity<CATALAN>
    {
        private string _NUCO;
        [DisplayName("NUCO")]
        [Category("Column")]
        public string NUCO
        {
            get { return _NUCO; }
            set { _NUCO = value; }
        }

        private string _MATE;
        [DisplayName("Materia")]
        [Category("Column")]
        public string MATE
        {
            get { return _MATE; }
            set { _MATE = value; }
        }
    }
    /// <summary>
    /// Same two string properties as CATALAN and GALLEGO; nothing ties the three classes together
    /// besides matching names and types.
    /// </summary>
    public class CDU : IEntity<CDU>
    {
        private string _NUCO;
        [DisplayName("NUCO")]
        [Category("Column")]
        public string NUCO
        {
            get { return _NUCO; }
            set { _NUCO = value; }
        }

        private string _MATE;
        [DisplayName("Materia")]
        [Category("Column")]
        public string MATE
        {
            get { return _MATE; }
            set { _MATE = value; }
        }
    }
    /// <summary>
    /// Holds one NURE and one NULI, the same types as REFERENC.NURE and LIBROS.NULI, so linking one
    /// NURE to several NULI values takes several instances.
    /// </summary>
    public class CL_REFE : IEntity<CL_REFE>
    {
        private double _NURE;
        [DisplayName("NURE")]
        [Category("Column")]
        public double NURE
        {
            get { return _NURE; }
            set { _NURE = value; }
        }

        private double _NULI;
        [DisplayName("Materia")]
        [Category("Column")]
        public double NULI
        {
            get { return _NULI; }
            set { _NULI = value; }
        }
    }
    /// <summary>
    /// CONTMEMO is an unbounded string; the property sets no length limit, so any limit comes from
    /// whatever stores it.
    /// </summary>
    public class CONTENIDO : IEntity<CONTENIDO>
    {
        private double _NULI;
        [DisplayName("Materia")]
        [Category("Column")]
        public double NULI
        {
            get { return _NULI; }
            set { _NULI = value; }
        }

        private string _CONTMEMO;
        [DisplayName("Contenido")]
        [Category("Column")]
        public string CONTMEMO
        {
            get { return _CONTMEMO; }
            set { _CONTMEMO = value; }
        }
    }
    /// <summary>
    /// Two strings, OCUP and SIN, and a long NUCU; NUCU starts at 0 and the strings start at null
    /// on a new instance.
    /// </summary>
    public class CURSOS : IEntity<CURSOS>
    {
        private string _OCUP;
        [DisplayName("Ocupacion")]
        [Category("Column")]
        public string OCUP
        {
            get { return _OCUP; }
            set { _OCUP = value; }
        }

        private string _SIN;
        [DisplayName("SIN")]
        [Category("Column")]
        public string SIN
        {
            get { return _SIN; }
            set { _SIN = value; }
        }

        private long _NUCU;
        [DisplayName("NUCU")]
        [Category("Column")]
        public long NUCU
        {
            get { return _NUCU; }
            set { _NUCU = value; }
        }
    }
    public class GALLEGO : IEntity<GALLEGO>
    {
        private string _NUCO;
        [DisplayName("NUCO")]
        [Category("Column")]
        public string NUCO
        {
            get { return _NUCO; }
            set { _NUCO = value; }
        }

        private string _MATE;
        [DisplayName("Materia")]
        [Category("Column")]
        public string MATE
        {
            get { return _MATE; }
            set { _MATE = value; }
        }
    }
    /// <summary>
    /// TIPO matches LIBROS.TIPO as a long, and CLASE matches FICHEROS.CLASE as a string with the
    /// same DisplayName, so these values line up across the three classes.
    /// </summary>
    public class TIPOCLASE : IEntity<TIPOCLASE>
    {
        private long _TIPO;
        [DisplayName("TIPO")]
        [Category("Column")]
        public long TIPO
        {
            get { return _TIPO; }
            set { _TIPO = value; }
        }

        private string _CLASE;
        [DisplayName("Tipo de Material")]
        [Category("Column")]
        public string CLASE
        {
            get { return _CLASE; }
            set { _CLASE = value; }
        }
    }
    /// <summary>
    /// Uses string, long, double, bool and DateTime properties; NULI is the only property in the
    /// file that carries DataObjectField.
    /// </summary>
    public class LIBROS : IEntity<LIBROS>
    {
        /// <summary>
        /// DataObjectField(true, false, false) flags NULI as a primary key that is neither an
        /// identity column nor nullable, for tools such as ObjectDataSource that read the
        /// attribute.
        /// </summary>
        private double _NULI;
        [DisplayName("Numero de Libro")]
        [Category("Column")]
        [DataObjectField(true, false, false)]
        public double NULI
        {
            get { return _NULI; }
            set { _NULI = value; }
        }

        private string _AUTO;
        [DisplayName("Autor")]
        [Category("Column")]
        public string AUTO
        {
            get { return _AUTO; }
            set { _AUTO = value; }
        }

        private string _AUT1;
        [DisplayName("Autor")]
        [Category("Column")]
        public string AUT1
        {
            get { return _AUT1; }
            set { _AUT1 = value; }
        }

        private string _TITU;
        [DisplayName("Titulo")]
        [Category("Column")]
        public string TITU
        {
            get { return _TITU; }
            set { _TITU = value; }
        }

        private string _TIT1;
        [DisplayName("Titulo")]
        [Category("Column")]
        public string TIT1
        {
            get { return _TIT1; }
            set { _TIT1 = value; }
        }

        /// <summary>
        /// NUCO is a string like the NUCO in CATALAN, CDU and GALLEGO, so values compare by plain
        /// text equality, which is case-sensitive by default in .NET.
        /// </summary>
        private string _NUCO;
        [DisplayName("NUCO")]
        [Category("Column")]
        public string NUCO
        {
            get { return _NUCO; }
            set { _NUCO = value; }
        }

        private string _VALO;
        [DisplayName("VALO")]
        [Category("Column")]
        public string VALO
        {
            get { return _VALO; }
            set { _VALO = value; }
        }

        private string _EDIC;
        [DisplayName("EDIC")]
        [Category("Column")]
        public string EDIC
        {
            get { return _EDIC; }
            set { _EDIC = value; }
        }

        private string _VOLU;
        [DisplayName("VOLU")]
        [Category("Column")]
        public string VOLU
        {
            get { return _VOLU; }
            set { _VOLU = value; }
        }

        private string _CIUD;
        [DisplayName("CIUD")]
        [Category("Column")]
        public string CIUD
        {
            get { return _CIUD; }
            set { _CIUD = value; }
        }

        /// <summary>
        /// ANOP is kept as text, so no numeric or date parsing happens on assignment and any format
        /// check is up to the caller.
        /// </summary>
        private string _ANOP;
        [DisplayName("ANOP")]
        [Category("Column")]
        public string ANOP
        {
            get { return _ANOP; }
            set { _ANOP = value; }
        }

        private string _PAGI;
        [DisplayName("PAGI")]
        [Category("Column")]
        public string PAGI
        {
            get { return _PAGI; }
            set { _PAGI = value; }
        }

        private string _EDIT;
        [DisplayName("EDIT")]
        [Category("Column")]
        public string EDIT
        {
            get { return _EDIT; }
            set { _EDIT = value; }
        }

        private string _ISBN;
        [DisplayName("ISBN")]
        [Category("Column")]
        public string ISBN
        {
            get { return _ISBN; }
            set { _ISBN = value; }
        }

        private string _OBSE;
        [DisplayName("OBSE")]
        [Category("Column")]
        public string OBSE
        {
            get { return _OBSE; }
            set { _OBSE = value; }
        }

        /// <summary>
        /// SOLI is a DateTime and cannot be null; a book built without it reports
        /// DateTime.MinValue.
        /// </summary>
        private DateTime _SOLI;
        [DisplayName("SOLI")]
        [Category("Column")]
        public DateTime SOLI
        {
            get { return _SOLI; }
            set { _SOLI = value; }
        }

        private string _SIGL;
        [DisplayName("SIGL")]
        [Category("Column")]
        public string SIGL
        {
            get { return _SIGL; }
            set { _SIGL = value; }
        }

        private string _NOTA;
        [DisplayName("NOTA")]
        [Category("Column")]
        public string NOTA
        {
            get { return _NOTA; }
            set { _NOTA = value; }
        }

        private string _UBIC;
        [DisplayName("UBIC")]
        [Category("Column")]
        public string UBIC
        {
            get { return _UBIC; }
            set { _UBIC = value; }
        }

        private string _LETI;
        [DisplayName("LETI")]
        [Category("Column")]
        public string LETI
        {
            get { return _LETI; }
            set { _LETI = value; }
        }

        private string _AUT2;
        [DisplayName("AUT2")]
        [Category("Column")]
        public string AUT2
        {
            get { return _AUT2; }
            set { _AUT2 = value; }
        }

        private string _TORI;
        [DisplayName("TORI")]
        [Category("Column")]
        public string TORI
        {
            get { return _TORI; }
            set { _TORI = value; }
        }

        private string _TRAD;
        [DisplayName("TRAD")]
        [Category("Column")]
        public string TRAD
        {
            get { return _TRAD; }
            set { _TRAD = value; }
        }

        private string _TAMA;
        [DisplayName("TAMA")]
        [Category("Column")]
        public string TAMA
        {
            get { return _TAMA; }
            set { _TAMA = value; }
        }

        private string _COLE;
        [DisplayName("COLE")]
        [Category("Column")]
        public string COLE
        {
            get { return _COLE; }
            set { _COLE = value; }
        }

        /// <summary>
        /// FORM is a long, the same type as FORMATOS.NUFO and FORMATOS.idForm, so comparing them
        /// needs no conversion.
        /// </summary>
        private long _FORM;
        [DisplayName("FORM")]
        [Category("Column")]
        public long FORM
        {
            get { return _FORM; }
            set { _FORM = value; }
        }

        private string _ADAP;
        [DisplayName("ADAP")]
        [Category("Column")]
        public string ADAP
        {
            get { return _ADAP; }
            set { _ADAP = value; }
        }

        /// <summary>
        /// PUBL, IDIO, TIPO and GENE are all longs that start at 0, so a missing value and a stored
        /// 0 look alike to readers.
        /// </summary>
        private long _PUBL;
        [DisplayName("PUBL")]
        [Category("Column")]
        public long PUBL
        {
            get { return _PUBL; }
            set { _PUBL = value; }
        }

        private long _IDIO;
        [DisplayName("IDIO")]
        [Category("Column")]
        public long IDIO
        {
            get { return _IDIO; }
            set { _IDIO = value; }
        }

        private string _FOTO;
        [DisplayName("FOTO")]
        [Category("Column")]
        public string FOTO
        {
            get { return _FOTO; }
            set { _FOTO = value; }
        }

        private long _TIPO;
        [DisplayName("TIPO")]
        [Category("Column")]
        public long TIPO
        {
            get { return _TIPO; }
            set { _TIPO = value; }
        }

        private long _GENE;
        [DisplayName("GENE")]
        [Category("Column")]
        public long GENE
        {
            get { return _GENE; }
            set { _GENE = value; }
        }

        /// <summary>
        /// FICH, CONS and DESI are plain bools that start at false, so an unset flag reads the same
        /// as one cleared on purpose.
        /// </summary>
        private bool _FICH;
        [DisplayName("FICH")]
        [Category("Column")]
        public bool FICH
        {
            get { return _FICH; }
            set { _FICH = value; }
        }

        private bool _CONS;
        [DisplayName("CONS")]
        [Category("Column")]
        public bool CONS
        {
            get { return _CONS; }
            set { _CONS = value; }
        }

        private bool _DESI;
        [DisplayName("DESI")]
        [Category("Column")]
        public bool DESI
        {
            get { return _DESI; }
            set { _DESI = value; }
        }
    }
    /// <summary>
    /// Combines a NULI number with PRESTADO, CLASE, TITU and AUTO strings; CLASE, TITU and AUTO
    /// repeat names and types used in TIPOCLASE and LIBROS.
    /// </summary>
    public class FICHEROS : IEntity<FICHEROS>
    {
        private double _NULI;
        [DisplayName("Nro de Libro")]
        [Category("Column")]
        public double NULI
        {
            get { return _NULI; }
            set { _NULI = value; }
        }

        /// <summary>
        /// String and string name the same System.String type, so the mixed spellings in this class
        /// change nothing at run time.
        /// </summary>
        private String _PRESTADO;
        [DisplayName("Prestado")]
        [Category("Column")]
        public String PRESTADO
        {
            get { return _PRESTADO; }
            set { _PRESTADO = value; }
        }

        private String _CLASE;
        [DisplayName("Tipo de Material")]
        [Category("Column")]
        public string CLASE
        {
            get { return _CLASE; }
            set { _CLASE = value; }
        }

        private String _TITU;
        [DisplayName("Titulo")]
        [Category("Column")]
        public string TITU
        {
            get { return _TITU; }
            set { _TITU = value; }
        }

        private String _AUTO;
        [DisplayName("Autor")]
        [Category("Column")]
        public string AUTO
        {
            get { return _AUTO; }
            set { _AUTO = value; }
        }
    }
}
