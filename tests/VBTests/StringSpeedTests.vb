Imports System.IO

' WinForms under Mono wants one UI thread at a time: no test runs beside another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StringSpeedTests

    <Fact>
    Public Sub MainPrintsTheSecondsAsOneFigureAndReturnsOnEnter()
        Dim output As New StringWriter
        Dim oldIn As TextReader = Console.In, oldOut As TextWriter = Console.Out
        ' Console input holds only one empty line, the Enter that Main is expected to read before
        ' it returns.
        Console.SetIn(New StringReader(vbCrLf))
        Console.SetOut(output)
        Try
            StringSpeed.Module1.Main()
        Finally
            ' Restored in Finally, so a throwing Main leaves no redirected console behind.
            Console.SetIn(oldIn)
            Console.SetOut(oldOut)
        End Try
        Dim separator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Digits, the current culture's decimal separator, exactly three decimals, one line end,
        ' nothing else.
        Assert.Matches("^\d+" & Text.RegularExpressions.Regex.Escape(separator) & "\d{3}\r?\n$", output.ToString())
    End Sub

End Class
