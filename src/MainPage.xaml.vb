Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Input
Imports System.Windows.Media.Animation
Imports Microsoft.Expression.Media.Effects

Partial Public Class MainPage
    Inherits UserControl

    ''' <summary>
    ''' InitializeComponent loads the XAML, which creates the named elements Rectangle1,
    ''' myRippleEffect and RippleEffectStoryboard that the click handler uses.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub Rectangle1_MouseLeftButtonDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles Rectangle1.MouseLeftButtonDown

        Dim clickPoint As Point

        ' The position is taken relative to Rectangle1, so its top-left corner is (0, 0).
        clickPoint = e.GetPosition(Rectangle1)
        ' Scale pixels to fractions of 640 by 560 for the effect center; a click at (320, 280)
        ' gives (0.5, 0.5).
        clickPoint.X = clickPoint.X / 640
        clickPoint.Y = clickPoint.Y / 560

        myRippleEffect.Center = clickPoint

        ' Center is set before Begin, so the ripple plays from the new click point.
        RippleEffectStoryboard.Begin()

    End Sub
End Class
