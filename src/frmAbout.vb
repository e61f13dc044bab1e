''' <summary>
''' Help, About TransIn: shows the program's name and the version held in gsVersion.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & gsVersion
    End Sub

    Private Sub MenuDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDone.Click
        Hide()
    End Sub

End Class
