''' <summary>
''' First-run registration: the company DB name this device works with is entered once and kept in
''' the options table. Closing without a name leaves g_bAttestation False, so the program ends.
''' </summary>
Public Class FrmAttestation

    Private Sub FrmAttestation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        If Trim(TxtDBName.Text) = "" Then
            MyMsgBox("DB명을 입력해 주십시요")
            Exit Sub
        End If

        Call SetOptionValue("DBName", Trim(TxtDBName.Text))
        g_sLogginDBName = Trim(TxtDBName.Text)
        g_bAttestation = True
        Me.Close()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, MenuItem2.Click
        g_bAttestation = False
        Me.Close()
    End Sub

End Class
