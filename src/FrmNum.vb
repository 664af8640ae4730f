''' <summary>
''' A numeric keypad form that builds a number as text in TxtNum one button press at a time and
''' hands the result back through the shared variables g_sNum and g_bNumView. Digit, "00" and
''' decimal-point buttons append characters, while back, delete and minus edit the text in place.
''' Apply turns the text into a number with Val and stores it in g_sNum before closing. Close only
''' clears g_bNumView, so g_sNum keeps whatever it held before, and the menu item closes the form
''' without touching either variable.
''' </summary>
Public Class FrmNum

    Private Sub BtnNum1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum1.Click
        TxtNum.Text = TxtNum.Text & "1"
    End Sub

    Private Sub BtnNum2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum2.Click
        TxtNum.Text = TxtNum.Text & "2"
    End Sub

    Private Sub BtnNum3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum3.Click
        TxtNum.Text = TxtNum.Text & "3"
    End Sub

    Private Sub FrmNum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Position and size are set in code on every load, so they override the designer values.
        Me.Location = New System.Drawing.Point(33, 72)
        Me.Height = 186
        Me.Width = 176
        TxtNum.Text = ""
        TxtNum.TextAlign = HorizontalAlignment.Right
    End Sub

    Private Sub BtnNum4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum4.Click
        TxtNum.Text = TxtNum.Text & "4"
    End Sub

    Private Sub BtnNum5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum5.Click
        TxtNum.Text = TxtNum.Text & "5"
    End Sub

    Private Sub BtnNum6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum6.Click
        TxtNum.Text = TxtNum.Text & "6"
    End Sub

    Private Sub BtnNum7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum7.Click
        TxtNum.Text = TxtNum.Text & "7"
    End Sub

    Private Sub BtnNum8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum8.Click
        TxtNum.Text = TxtNum.Text & "8"
    End Sub

    Private Sub BtnNum9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum9.Click
        TxtNum.Text = TxtNum.Text & "9"
    End Sub

    Private Sub BtnNum0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum0.Click
        TxtNum.Text = TxtNum.Text & "0"
    End Sub

    Private Sub BtnNum00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNum00.Click
        TxtNum.Text = TxtNum.Text & "00"
    End Sub

    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        If TxtNum.Text <> "" Then
            ' Keeps all but the last character; the empty check above matters because Mid would
            ' get a length of -1 there.
            TxtNum.Text = Mid(TxtNum.Text, 1, Len(TxtNum.Text) - 1)
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        g_bNumView = False
        Me.Close()
    End Sub

    Private Sub BtnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnApply.Click
        ' Val reads only the leading numeric part, so "12.5.3" stores "12.5", while "", "-" or
        ' "00" give 0 and store "0".
        If Val(TxtNum.Text) <> 0 Then
            g_sNum = Val(TxtNum.Text).ToString
        Else
            g_sNum = "0"
        End If
        g_bNumView = False
        Me.Close()
    End Sub

    Private Sub BtnNumZum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNumZum.Click
        TxtNum.Text = TxtNum.Text & "."
    End Sub

    Private Sub BtnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMinus.Click
        ' Every "-" is removed and then a single one is put in front, so repeated presses keep the
        ' number negative: "12" becomes "-12" and stays "-12".
        TxtNum.Text = "-" & Replace(TxtNum.Text, "-", "", 1)
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        TxtNum.Text = ""
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub
End Class
