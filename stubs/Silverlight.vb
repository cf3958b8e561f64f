' A plain stand-in for Silverlight, the Blend effects library and the web page (Host); it renders nothing.
Namespace Global.System.Windows
    Public Structure Point
        Public X, Y As Double
    End Structure

    Public Class StartupEventArgs
    End Class

    Public Class ApplicationUnhandledExceptionEventArgs
        Public ExceptionObject As Exception
        Public Handled As Boolean
    End Class

    Public Class Application
        Public RootVisual As Object
        Public Event Startup As EventHandler(Of StartupEventArgs)
        Public Event [Exit] As EventHandler
        Public Event UnhandledException As EventHandler(Of ApplicationUnhandledExceptionEventArgs)

        Public Sub Start()
            RaiseEvent Startup(Me, New StartupEventArgs())
        End Sub

        Public Sub Dispatch(input As Action)
            Try
                input()
            Catch ex As Exception
                Dim e As New ApplicationUnhandledExceptionEventArgs With {.ExceptionObject = ex}
                RaiseEvent UnhandledException(Me, e)
                If Not e.Handled Then Throw
            End Try
        End Sub
    End Class

    Public Class Deployment
        Public Shared Current As New Deployment
        Public Dispatcher As New Dispatcher
    End Class

    Public Class Dispatcher
        ''' <summary>
        ''' Runs the delegate at once on the calling thread, whereas Silverlight queues it to run
        ''' later on the UI thread.
        ''' </summary>
        Public Sub BeginInvoke(d As [Delegate], ParamArray args As Object())
            d.DynamicInvoke(args)
        End Sub
    End Class
End Namespace

Namespace Global.System.Windows.Controls
    Public Class UserControl
    End Class
End Namespace

Namespace Global.System.Windows.Shapes
    Public Class Rectangle
        Public Event MouseLeftButtonDown As EventHandler(Of Input.MouseButtonEventArgs)

        Public Sub Click(x As Double, y As Double)
            RaiseEvent MouseLeftButtonDown(Me, New Input.MouseButtonEventArgs With {.Position = New Point With {.X = x, .Y = y}})
        End Sub
    End Class
End Namespace

Namespace Global.System.Windows.Input
    Public Class MouseButtonEventArgs
        Public Position As Point

        ''' <summary>
        ''' Ignores relativeTo and returns the raw position, whereas Silverlight gives coordinates
        ''' relative to that element.
        ''' </summary>
        Public Function GetPosition(relativeTo As Object) As Point
            Return Position
        End Function
    End Class
End Namespace

Namespace Global.System.Windows.Media.Animation
    Public Class Storyboard
        Public Begun As Integer

        Public Sub Begin()
            Begun += 1
        End Sub
    End Class
End Namespace

Namespace Global.System.Windows.Browser
    Public Class HtmlPage
        Public Shared Window As New HtmlWindow
    End Class

    Public Class HtmlWindow
        ''' <summary>
        ''' Prints the script and returns Nothing instead of running it in the browser.
        ''' </summary>
        Public Function Eval(code As String) As Object
            Console.WriteLine(code)
            Return Nothing
        End Function
    End Class
End Namespace

Namespace Global.Microsoft.Expression.Media.Effects
    Public Class RippleEffect
        Public Center As System.Windows.Point
    End Class
End Namespace

Public Module Host
    Sub Main(clicks As String())
        With New App()
            .Start()
            Dim page As MainPage = .RootVisual
            For Each click In clicks
                Dim xy = click.Split(","c)
                .Dispatch(Sub() page.Rectangle1.Click(xy(0), xy(1)))
                Console.WriteLine($"{page.myRippleEffect.Center.X} {page.myRippleEffect.Center.Y} {page.RippleEffectStoryboard.Begun}")
            Next
        End With
    End Sub
End Module
