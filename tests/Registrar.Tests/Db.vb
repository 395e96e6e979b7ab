Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>
''' The test databases beside the test exe, made from the DATA schema (here a .mdb file is an
''' SQLite database), and a way to act inside a dialog's message loop.
''' </summary>
Module Db

    Public ReadOnly Here As String = Application.StartupPath
    Public ReadOnly BazaFile As String = Path.Combine(Here, "BAZA.mdb")
    Public ReadOnly ClassiferFile As String = Path.Combine(Here, "CLASSIFER.mdb")
    Private failure As Exception

    ' BAZA.mdb and CLASSIFER.mdb anew, and no backup folder.
    Sub Fresh()
        Make(BazaFile, "DATABASE.sql")
        Make(ClassiferFile, "CLASSIFER.sql")
        If Directory.Exists(Path.Combine(Here, "111")) Then Directory.Delete(Path.Combine(Here, "111"), True)
    End Sub

    Private Sub Make(ByVal db As String, ByVal sql As String)
        File.Delete(db)
        Exec(db, File.ReadAllText(Path.Combine(Here, sql)))
    End Sub

    Sub Exec(ByVal db As String, ByVal sql As String)
        Using cn As New SqliteConnection("Data Source=" & db), cmd As New SqliteCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Function Scalar(ByVal db As String, ByVal sql As String) As Object
        Using cn As New SqliteConnection("Data Source=" & db), cmd As New SqliteCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Runs act when the next message loop, a dialog's or the program's, is idle. A failure closes
    ' the open forms and is thrown again by Done, so no test is left waiting on a dialog.
    Sub WhenIdle(ByVal act As Action)
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      RemoveHandler Application.Idle, handler
                      Try
                          act()
                      Catch ex As Exception
                          failure = ex
                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                              f.Close()
                          Next
                      End Try
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

    Sub Done()
        Dim ex As Exception = failure
        failure = Nothing
        If ex IsNot Nothing Then Throw New Exception("Failed inside the message loop", ex)
    End Sub

    Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

End Module
