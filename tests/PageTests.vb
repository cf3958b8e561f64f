' Tests of the page's jobs, run through Host.Main.
Public Class PageTests
    Private Function Run(ParamArray clicks As String()) As String
        Dim output As New IO.StringWriter
        Console.SetOut(output)
        SL4_RippleEffect.Host.Main(clicks)
        Return output.ToString()
    End Function

    <Fact>
    Public Sub ClickCentresTheRippleAndBeginsTheStoryboard()
        ' Each click should set the ripple centre to its position scaled into 0..1 (320,280 gives
        ' 0.5,0.5) and begin the storyboard once more.
        Assert.Equal("0.5 0.5 1" & vbLf & "0.1 0.25 2" & vbLf, Run("320,280", "64,140"))
    End Sub

    <Fact>
    Public Sub UnhandledErrorReachesThePageAsOneLineOfScript()
        ' The text "x" fails conversion to Double.
        Assert.Matches("^throw new Error\(""Unhandled Error in Silverlight Application .*'x'.*""\);\n0 0 0\n$", Run("x"))
    End Sub
End Class
