' Stand-in for the Windows Media Player ActiveX control (AxWMPLib), a renderer that is not
' to be had here. It holds the members Form1 uses and draws the URL it was given, so the
' screen shows what plays. It plays nothing.
Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private m_url As String = ""

        Public Property URL() As String
            Get
                Return m_url
            End Get
            Set(ByVal value As String)
                m_url = value
                Invalidate()
            End Set
        End Property

        Public Property OcxState() As AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawString(m_url, Font, Drawing.Brushes.Black, ClientRectangle)
        End Sub
    End Class
End Namespace
