Imports System.Configuration


''' <summary>
''' Provides functionality for managing configuration information in an XML file.
''' </summary>
Public Class ConnectionStringManager
    ''' <summary>
    ''' Gets the specified connection string value from the XML file.
    ''' </summary>
    ''' <param name="connectionStringName">The name of the connection string.</param>
    Public Shared Function GetConnectionString(ByVal connectionStringName As String) As String

        ' Must send User Level or an ApplicationScopedSettings will not be read.
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        ' The indexer returns Nothing for an unknown name, so the next line throws
        ' NullReferenceException.
        Dim conStringSettings As ConnectionStringSettings = config.ConnectionStrings.ConnectionStrings(connectionStringName)
        Return conStringSettings.ConnectionString

    End Function

    ''' <summary>
    ''' Changes the value of the specified connection string.
    ''' </summary>
    ''' <param name="connectionStringName">The name of the connection string.</param>
    ''' <param name="connectionString">The connection string value to save.</param>
    Public Shared Sub SaveConnectionString(ByVal connectionStringName As String, ByVal connectionString As String)
        ' Must send User Level or an ApplicationScopedSettings will not be read.
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        ' An unknown name throws here as well, and nothing is saved.
        config.ConnectionStrings.ConnectionStrings(connectionStringName).ConnectionString = connectionString
        ' Save rewrites the executable's .config file; ConfigurationManager in this process keeps
        ' its cached values until the section is refreshed.
        config.Save()
    End Sub


End Class
