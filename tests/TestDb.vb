Imports System.IO
Imports MySqlConnector
Imports Telvanor.Kernel
Imports Xunit

''' <summary>
''' Test classes that use the local MariaDB join this collection, so they never run at the same
''' time as another one resetting the tables.
''' </summary>
<CollectionDefinition("Database")>
Public Class DatabaseCollection
End Class

''' <summary>
''' The local MariaDB database `telvanor` (db/schema.sql, started by run.sh) for tests.
''' </summary>
Public Module TestDb
    Public ReadOnly ConnectionString As String = "Server=127.0.0.1;Port=3306;Database=" & If(Environment.GetEnvironmentVariable("TELVANOR_TEST_DB"), "telvanor") & ";User ID=telvanor;Password=telvanor"

    ''' <summary>
    ''' Gives GlobalInstances a Configurator built without reading its INI file (no wizard, no
    ''' licence check) whose ConnectionString names the local database.
    ''' </summary>
    Public Sub Connect()
        If GlobalInstances.Configurator Is Nothing Then GlobalInstances.Configurator = New Configurator(True)
        GlobalInstances.Configurator.ConnectionString = ConnectionString
    End Sub

    ''' <summary>
    ''' Connects, then recreates every table with its seed rows (admin/admin, categories 1 Basic ..
    ''' 8 Document categories) by running db/schema.sql from its "-- tables" line on.
    ''' </summary>
    Public Sub Reset()
        Connect()
        Dim lcDirectory As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(lcDirectory, "db", "schema.sql"))
            lcDirectory = Path.GetDirectoryName(lcDirectory.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim lcScript As String = File.ReadAllText(Path.Combine(lcDirectory, "db", "schema.sql"))
        Using loConnection As New MySqlConnection(ConnectionString)
            loConnection.Open()
            Using loCommand As New MySqlCommand(lcScript.Substring(lcScript.IndexOf("-- tables")), loConnection)
                loCommand.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Module
