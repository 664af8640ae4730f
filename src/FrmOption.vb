' Shows printer and device settings in drop-down lists and a memo box, and saves the choices back
' through GetOptionValue and SetOptionValue. Each list stores the position of its selected item,
' not its text, so the order of the Items.Add calls fixes what a saved number means. FrmLoad must
' be called to fill the lists, because the Load handler does not. Saving copies a driver file for
' the chosen device, writes every value, calls Option_Variable and closes the form.
#Region " Imports "

Imports System.IO
Imports System.Data.SqlServerCe

#End Region

Public Class FrmOption

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is the only shown caller of Option_Check, so the lists stay empty unless it is called.
    ''' </summary>
    Public Sub FrmLoad()
        '기본설정값 점검
        Call Option_Check()
    End Sub

    Private Sub FrmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = g_sAppName
        Me.Show()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub Option_Check()

        Try

            '*******PDA
            CmbPdaKind.Items.Clear()

            CmbPdaKind.Items.Add("삼성전자 M4650")

            ' Val turns the stored text into a number, and the default "0" picks the first item;
            ' an out-of-range index throws, which skips every box filled after it.
            CmbPdaKind.SelectedIndex = Val(GetOptionValue("PDAKind", "0"))

            '************ 프린트 모델 *************
            CmbPrtKind.Items.Clear()

            CmbPrtKind.Items.Add("Woosim_Basic")

            CmbPrtKind.SelectedIndex = Val(GetOptionValue("PrtKind", "0"))

            '************ PORT *************
            CmbPrtPort.Items.Clear()

            CmbPrtPort.Items.Add("COM1")
            CmbPrtPort.Items.Add("COM2")
            CmbPrtPort.Items.Add("COM3")
            CmbPrtPort.Items.Add("COM4")
            CmbPrtPort.Items.Add("COM5")
            CmbPrtPort.Items.Add("COM6")
            CmbPrtPort.Items.Add("COM7")
            CmbPrtPort.Items.Add("COM8")
            CmbPrtPort.Items.Add("COM9")
            CmbPrtPort.Items.Add("COM10")

            ' A stored value of "2" selects COM3.
            CmbPrtPort.SelectedIndex = Val(GetOptionValue("PrtPORT", "0"))

            '************ BAUD_RATE *************
            CmbPrtRate.Items.Clear()

            CmbPrtRate.Items.Add("9600 BPS")
            CmbPrtRate.Items.Add("19200 BPS")
            CmbPrtRate.Items.Add("38400 BPS")
            CmbPrtRate.Items.Add("57600 BPS")
            CmbPrtRate.Items.Add("115200 BPS")

            ' A stored value of "3" selects 57600 BPS.
            CmbPrtRate.SelectedIndex = Val(GetOptionValue("PrtRATE", "0"))


            CmbPrtPro.Items.Clear()

            CmbPrtPro.Items.Add("USE")
            CmbPrtPro.Items.Add("NOT USE")

            CmbPrtPro.SelectedIndex = Val(GetOptionValue("PrtPRO", "0"))

            ' The thank-you text is used only when no memo has been stored.
            TxtMemo.Text = GetOptionValue("PrtMemo", "감사합니다.")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub BtnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancle.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Try

            Select Case CmbPdaKind.SelectedIndex
                Case 0
                    ' Passing True replaces any file already at the destination.
                    File.Copy(APP_Path & "\Print\Porti_삼성_M4650.dll", APP_Path & "\Porti_IrDA.dll", True)
            End Select

            Cursor.Current = Cursors.WaitCursor

            SetOptionValue("PDAKind", CmbPdaKind.SelectedIndex)

            SetOptionValue("PrtKind", CmbPrtKind.SelectedIndex)
            SetOptionValue("PrtPORT", CmbPrtPort.SelectedIndex)
            SetOptionValue("PrtRATE", CmbPrtRate.SelectedIndex)
            SetOptionValue("PrtPRO", CmbPrtPro.SelectedIndex)

            SetOptionValue("PrtMemo", TxtMemo.Text)

            ' Runs only after all six values have been written.
            Option_Variable()

            Cursor.Current = Cursors.Default

            Me.Close()

        Catch ex As Exception
            ' An error skips the reset at the end of the Try block, so the cursor is restored here
            ' and the form stays open.
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
