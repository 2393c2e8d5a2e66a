' Stands in for the MetroFramework WinForms UI library (not served here): the members the
' programs call, built on plain WinForms.
Namespace MetroFramework

    ''' <summary>Colour styles a form can take; the value picks the accent colour.</summary>
    Public Enum MetroColorStyle
        [Default] = 0
        Black = 1
        White = 2
        Silver = 3
        Blue = 4
        Green = 5
        Lime = 6
        Teal = 7
        Orange = 8
        Brown = 9
        Pink = 10
        Magenta = 11
        Purple = 12
        Red = 13
        Yellow = 14
    End Enum

    Public NotInheritable Class MetroMessageBox
        ''' <summary>Shows a modal message box owned by the given window.</summary>
        Public Shared Function Show(owner As IWin32Window, message As String, title As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            ' This stub falls back to the standard Windows message box, unlike MetroFramework,
            ' whose MetroMessageBox draws a flat themed band across the owner form.
            Return MessageBox.Show(owner, message, title, buttons, icon)
        End Function
    End Class

    Friend Module MetroColors
        Public Function Accent(style As MetroColorStyle) As Color
            Select Case style
                Case MetroColorStyle.Black : Return Color.Black
                Case MetroColorStyle.White : Return Color.White
                Case MetroColorStyle.Silver : Return Color.Silver
                Case MetroColorStyle.Green : Return Color.FromArgb(0, 177, 89)
                Case MetroColorStyle.Lime : Return Color.FromArgb(142, 188, 0)
                Case MetroColorStyle.Teal : Return Color.FromArgb(0, 170, 173)
                Case MetroColorStyle.Orange : Return Color.FromArgb(243, 119, 53)
                Case MetroColorStyle.Brown : Return Color.FromArgb(165, 81, 0)
                Case MetroColorStyle.Pink : Return Color.FromArgb(231, 113, 189)
                Case MetroColorStyle.Magenta : Return Color.FromArgb(255, 0, 148)
                Case MetroColorStyle.Purple : Return Color.FromArgb(124, 65, 153)
                Case MetroColorStyle.Red : Return Color.FromArgb(209, 17, 65)
                Case MetroColorStyle.Yellow : Return Color.FromArgb(255, 196, 37)
                Case Else : Return Color.FromArgb(0, 174, 219)
            End Select
        End Function
    End Module
End Namespace

Namespace MetroFramework.Forms

    ''' <summary>A form with a flat white face, an accent bar along the top and its title drawn
    ''' beneath it, in the colour of Style.</summary>
    Public Class MetroForm
        Inherits Form

        Private _style As MetroColorStyle = MetroColorStyle.Blue

        ''' <summary>
        ''' This form keeps the normal Windows border and caption, so its title appears twice;
        ''' MetroFramework's MetroForm is borderless and draws its own title and window buttons.
        ''' </summary>
        Public Sub New()
            BackColor = Color.White
            Padding = New Padding(20, 60, 20, 20)
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Style As MetroColorStyle
            Get
                Return _style
            End Get
            Set(value As MetroColorStyle)
                _style = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using b As New SolidBrush(MetroColors.Accent(_style))
                e.Graphics.FillRectangle(b, 0, 0, ClientSize.Width, 5)
            End Using
            If Not String.IsNullOrEmpty(Text) Then
                Using f As New Font(Font.FontFamily, 18.0F)
                    TextRenderer.DrawText(e.Graphics, Text, f, New Point(20, 20), Color.Black)
                End Using
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
    End Class
End Namespace
