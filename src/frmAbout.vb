''' <summary>
''' About box that puts the trimmed program title from WorkWithDB.TI in its label on load and closes
''' on OK.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.lblTitle.Text = WorkWithDB.TI.Trim()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
