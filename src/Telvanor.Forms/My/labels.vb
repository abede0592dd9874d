''' <summary>
''' Status and notice texts of the web-server wizard (plain values).
''' </summary>
Namespace My
    Friend Module labels
        Friend Const webhost_local As String = "Web-Server"
        Friend Const webhost_corporate As String = "corporate Web-Server"
        Friend Const wbi_checking_database_connection As String = "Checking the database connection..."
        Friend Const wbi_fail_database_connection As String = "Check failed. Error: "
        Friend Const wbi_database_connection_success As String = "Check passed. Save the settings."
    End Module
End Namespace
