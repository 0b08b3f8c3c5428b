Public Class FileIOTests

    ' Clicks one read button of the program as README starts it: from the folder where the build puts the
    ' shipped Test.ini, under Mono a file named "C:\Test.ini".
    Private Shared Sub ReadShowsTheFileAndATimeInItsOwnBox(read As Func(Of FileIO.Form1, Button), ownTime As Func(Of FileIO.Form1, TextBox), otherTime As Func(Of FileIO.Form1, TextBox))
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Using form As New FileIO.Form1
            form.Show()
            read(form).PerformClick()
            Assert.Equal(IO.File.ReadAllText("C:\Test.ini"), form.TextBox1.Text)
            Assert.Matches("^\d+[.,]\d\d sec$", ownTime(form).Text)
            Assert.Equal("", otherTime(form).Text)
        End Using
    End Sub

    <Fact>
    Public Sub InputStringShowsTheFileAndItsTimeInTheFirstBox()
        ReadShowsTheFileAndATimeInItsOwnBox(Function(f) f.btnReadOld, Function(f) f.txtTimeOld, Function(f) f.txtTimeNew)
    End Sub

    <Fact>
    Public Sub StreamReaderShowsTheFileAndItsTimeInTheSecondBox()
        ReadShowsTheFileAndATimeInItsOwnBox(Function(f) f.btnReadNew, Function(f) f.txtTimeNew, Function(f) f.txtTimeOld)
    End Sub

End Class
