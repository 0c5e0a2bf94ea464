Imports MySql.Data.MySqlClient
Module conn

    ' The database and user that schema.sql creates.
    Public MySqlConnection1 As New MySqlConnection("server=localhost;user id=tortevik;password=tortevik;database=tortevik;charset=utf8mb4")
    ''' <summary>
    ''' The adapters' SQL and the table added in New both take this name when the module
    ''' initializes, so changing it afterwards would not change them.
    ''' </summary>
    Public tab As String = "records"
    Public stu As String = "students"
    Public sqlset As New DataSet
    Public MySqlDataAdapter2 As New MySqlDataAdapter("SELECT DISTINCT project FROM " + tab, MySqlConnection1)
    Public MySqlDataAdapter5 As New MySqlDataAdapter("SELECT name FROM " + stu, MySqlConnection1)
    Public BindingSource3 As New BindingSource
    Public BindingSource4 As New BindingSource
    Public BindingSource5 As New BindingSource

    Sub New()
        ' Adds an empty table named after tab to sqlset, so Tables(tab) can be looked up before
        ' any fill has run.
        sqlset.Tables.Add(tab)
    End Sub

End Module
