''' <summary>
''' A button drawn as InputImage over its whole area. A tap raises Click like any button.
''' </summary>
Public Class ImageButton
    Inherits System.Windows.Forms.Button

    Private m_InputImage As Image

    Public Property InputImage() As Image
        Get
            Return m_InputImage
        End Get
        Set(ByVal value As Image)
            m_InputImage = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If m_InputImage Is Nothing Then
            MyBase.OnPaint(e)
        Else
            e.Graphics.DrawImage(m_InputImage, New Rectangle(0, 0, Me.Width, Me.Height))
        End If
    End Sub
End Class
