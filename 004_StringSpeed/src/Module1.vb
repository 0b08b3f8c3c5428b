Imports System.Text
Module Module1
  Private Const maxLoop As Integer = 30000


  Sub Main()
    ' Start time is taken before Fast runs, so the printed seconds cover only building the string.
    Dim d As Date = Now
    Dim s As String
    s = Fast()
    ' 15,000,000 ticks prints 1.500.
    Console.WriteLine(((Now.Ticks - d.Ticks) / TimeSpan.TicksPerSecond).ToString("0.000"))
    Console.ReadLine()
  End Sub
  Private Function Fast() As String
    Dim s As String = "TestString"
    Dim sb As New StringBuilder
    Dim i As Integer
    ' Both bounds are inclusive, so this makes 30001 appends and 300010 characters.
    For i = 0 To maxLoop
      ' Append writes into the builder's growing buffer instead of copying the whole text on each
      ' pass.
      sb.Append(s)
    Next
    Return sb.ToString
  End Function
  Private Function Slow() As String
    Dim s As String = "TestString"
    Dim s2 As String = ""
    Dim i As Integer
    For i = 0 To maxLoop
      ' Strings are immutable, so each &= copies everything built so far, and the total copying
      ' grows with the square of the loop count.
      s2 &= s
    Next
    Return s2
  End Function
  Private Function Slow2() As String
    Dim s As String = "TestString"
    Dim s2 As String = ""
    Dim i As Integer
    For i = 0 To maxLoop
      s2 &= s
    Next
    Return s2
  End Function
End Module
