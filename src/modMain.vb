''' <summary>
''' Opens the three DAO databases into the shared public fields before frmMain runs, so every form
''' can use them from the start. Each database lives beside the executable as Name.db.
''' </summary>
Module modMain

    Public cnDao As DAO.Database
    Public cnDAODbInfo As DAO.Database
    Public cnDAOPackage As DAO.Database
    Public GetDemoCount As String
    Public GetLicMode As String
    Public NULL As DBNull = DBNull.Value

    Sub Main()
        Call OpenDatabases()
        Application.EnableVisualStyles()
        Application.Run(frmMain)
    End Sub

    Public Sub OpenDatabases()
        cnDao = OpenDatabase("Data")
        cnDAODbInfo = OpenDatabase("DbInfo")
        cnDAOPackage = OpenDatabase("Package")
    End Sub

    'Opens Name.db beside the program, making it from Name.sql when it is missing.
    Private Function OpenDatabase(ByVal Name As String) As DAO.Database
        Dim DbPath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name)
        Dim Engine As New DAO.DBEngine
        ' An existing file is opened as it is, so changes to the .sql script never reach it.
        If IO.File.Exists(DbPath & ".db") Then Return Engine.OpenDatabase(DbPath & ".db")

        Dim Db As DAO.Database = Engine.CreateDatabase(DbPath & ".db")
        ' Empty pieces, such as the one after a final semicolon, are skipped.
        For Each Sql As String In IO.File.ReadAllText(DbPath & ".sql").Split(";"c)
            If Sql.Trim() <> "" Then Db.Execute(Sql)
        Next
        Return Db
    End Function
End Module
