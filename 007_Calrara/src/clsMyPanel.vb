''' <summary>
''' Panel that draws its Testo string in red at a fixed offset, using the panel's own font.
''' </summary>
Public Class clsMyPanel
    Inherits Panel

    Private m_testo As String
    Public Property Testo() As String
        Set(value As String)
            m_testo = value
        End Set
        Get
            Return m_testo
        End Get
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(strTesto As String)
        MyBase.New()
        Me.Testo = strTesto
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' Base OnPaint is not called, so handlers attached to this panel's Paint event do not run.
        e.Graphics.DrawString(Me.Testo, Me.Font, Brushes.Red, 20.0F, 20.0F)
    End Sub

End Class
