''' <summary>
''' The PostgreSQL connection, from the connection string "DocmSettings" in the config file of the
''' program that loads the plug-in.
''' </summary>
Public Class DB_Connection
    Public ReadOnly Property Connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("DocmSettings").ConnectionString)
End Class
