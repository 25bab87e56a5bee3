' Stand-in for the commercial DevComponents.DotNetBar control library, which can't be had here.
' It holds only the members the plug-ins use, on top of the plain Windows Forms controls.

''' <summary>A plain button; the DotNetBar look is kept as settings that change nothing.</summary>
Public Class ButtonX
    Inherits Button

    Public Property ColorTable As eButtonColor
    Public Property ImageTextSpacing As Integer
    Public Property Style As eDotNetBarStyle

    ''' <summary>
    ''' Mono leaves out a label that is not shorter than the button's inner area, 8 pixels less than
    ''' its height, which the fonts here are on these buttons; the label then goes over the whole button.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If ClientSize.Height - 8 <= Font.Height Then
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End If
    End Sub
End Class

Public Enum eButtonColor
    OrangeWithBackground
End Enum

Public Enum eDotNetBarStyle
    Office2010
    StyleManagerControlled
End Enum

Public Class SuperTabControlPanel
    Inherits Panel
End Class

Public Class MessageBoxEx
    Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
        Return MessageBox.Show(text, caption, buttons)
    End Function
End Class
