''' <summary>
''' Shows the program's name and version.
''' </summary>
Public Class FrmAbout

    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
        LabName.Text = g_sAppName
        LabVer.Text = g_sVersion
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, MenuItem2.Click
        Me.Close()
    End Sub

End Class
