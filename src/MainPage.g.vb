' Stands for the code that Silverlight generates from App.xaml and MainPage.xaml.
Partial Public Class App
    Private Sub InitializeComponent()
    End Sub
End Class

Partial Public Class MainPage
    Friend WithEvents Rectangle1 As New System.Windows.Shapes.Rectangle
    Friend myRippleEffect As New Microsoft.Expression.Media.Effects.RippleEffect
    Friend RippleEffectStoryboard As New System.Windows.Media.Animation.Storyboard

    Private Sub InitializeComponent()
    End Sub
End Class
