' Starts the Silverlight app with MainPage as its root visual and, when no debugger is attached,
' marks unhandled exceptions handled and later rethrows their message and stack trace as a
' JavaScript error in the host page.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class App
    Inherits Application

    Public Sub New()

        ' Standardinitialisierung
        InitializeComponent()

    End Sub

    Private Sub Application_Startup(ByVal o As Object, ByVal e As StartupEventArgs) Handles Me.Startup
        ' Hauptvisualisierungskomponente laden
        Me.RootVisual = New MainPage()
    End Sub

    Private Sub Application_Exit(ByVal o As Object, ByVal e As EventArgs) Handles Me.[Exit]

    End Sub

    Private Sub Application_UnhandledException(ByVal sender As Object, ByVal e As ApplicationUnhandledExceptionEventArgs) Handles Me.UnhandledException
        ' With a debugger attached, the exception is left unhandled so the debugger sees it.
        If System.Diagnostics.Debugger.IsAttached Then Return

        ' Ausnahme im Browser anzeigen
        e.Handled = True
        Deployment.Current.Dispatcher.BeginInvoke(New Action(Of ApplicationUnhandledExceptionEventArgs)(AddressOf ReportErrorToDOM), e)
    End Sub

    Private Sub ReportErrorToDOM(ByVal e As ApplicationUnhandledExceptionEventArgs)
        Try
            Dim errorMsg As String = e.ExceptionObject.Message + e.ExceptionObject.StackTrace
            ' Double quotes become single quotes and newlines become \n so the text stays inside
            ' the double-quoted JavaScript string below.
            errorMsg = errorMsg.Replace(""""c, "'"c).Replace(Environment.NewLine, "\n")

            System.Windows.Browser.HtmlPage.Window.Eval("throw new Error(""Unhandled Error in Silverlight Application " + errorMsg + """);")
        Catch
        End Try
    End Sub
End Class
