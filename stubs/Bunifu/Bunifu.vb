' Stands in for the Bunifu WinForms UI library (not served here): the progress bar the splash
' screen uses, drawn with plain GDI+.
Namespace Bunifu.Framework.UI

    ''' <summary>A flat progress bar with rounded corners: Value out of MaximumValue, filled in
    ''' ProgressColor.</summary>
    Public Class BunifuProgressBar
        Inherits UserControl

        Private _value As Integer
        Private _maximum As Integer = 100
        Private _radius As Integer = 5
        Private _progressColor As Color = Color.SeaGreen

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.Silver
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                _value = Math.Max(0, Math.Min(v, _maximum))
                Invalidate()
            End Set
        End Property

        Public Property MaximumValue As Integer
            Get
                Return _maximum
            End Get
            Set(v As Integer)
                _maximum = Math.Max(1, v)
                If _value > _maximum Then _value = _maximum
                Invalidate()
            End Set
        End Property

        Public Property BorderRadius As Integer
            Get
                Return _radius
            End Get
            Set(v As Integer)
                _radius = Math.Max(0, v)
                Invalidate()
            End Set
        End Property

        Public Property ProgressColor As Color
            Get
                Return _progressColor
            End Get
            Set(v As Color)
                _progressColor = v
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim w As Integer = CInt(Math.Round(ClientSize.Width * (_value / _maximum)))
            If w <= 0 Then Return
            Using b As New SolidBrush(_progressColor)
                If _radius = 0 Then
                    e.Graphics.FillRectangle(b, 0, 0, w, ClientSize.Height)
                Else
                    Dim d As Integer = Math.Min(_radius * 2, Math.Min(w, ClientSize.Height))
                    Using p As New Drawing2D.GraphicsPath()
                        p.AddArc(0, 0, d, d, 180, 90)
                        p.AddArc(w - d, 0, d, d, 270, 90)
                        p.AddArc(w - d, ClientSize.Height - d, d, d, 0, 90)
                        p.AddArc(0, ClientSize.Height - d, d, d, 90, 90)
                        p.CloseFigure()
                        e.Graphics.FillPath(b, p)
                    End Using
                End If
            End Using
        End Sub
    End Class
End Namespace
