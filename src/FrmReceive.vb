''' <summary>
''' Deposit from the customer of FrmFix. 저장 records it in the local payment journal (pdacard).
''' m_CusName and m_CusCode must be set before the form is shown.
''' </summary>
Public Class FrmReceive
    Public m_CusName As String
    Public m_CusCode As String

    Private Sub FrmReceive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_sAppName
        TxtName.Text = m_CusName
        TxtCode.Text = m_CusCode
        TxtMoney.Text = ""
        BtnSave.Focus()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, MenuItem2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the keypad as FrmFix.TxtMoney does, once the focus change has finished.
    ''' </summary>
    Private Sub TxtMoney_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMoney.GotFocus
        Me.BeginInvoke(New MethodInvoker(AddressOf ShowNum))
    End Sub

    Private Sub ShowNum()
        If g_bNumView = True Then
            g_sNum = TxtMoney.Text
            FrmNum.ShowDialog()
        End If
        TxtMoney.Text = g_sNum
        BtnSave.Focus()
        g_bNumView = True
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim conn As New System.Data.SqlServerCe.SqlCeConnection(ModMDB_Func.connStr)
        Try
            If Val(TxtMoney.Text) = 0 Then
                MyMsgBox("입금액을 입력해 주십시요.")
                Exit Sub
            End If

            Dim cmd As System.Data.SqlServerCe.SqlCeCommand = conn.CreateCommand
            cmd.CommandText = "INSERT INTO pdacard (gubun, appdate, appprice, username) VALUES (0, @appdate, @appprice, @username)"
            cmd.Parameters.AddWithValue("@appdate", Format(Now, "yyyy-MM-dd HH:mm"))
            cmd.Parameters.AddWithValue("@appprice", Val(TxtMoney.Text))
            cmd.Parameters.AddWithValue("@username", m_CusName)
            conn.Open()
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            MyMsgBox("입금 내역이 저장 되었습니다.")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try
    End Sub
End Class
