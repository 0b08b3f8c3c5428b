' Times two ways of reading one file into TextBox1: the legacy file-number functions, and a
' FileStream read through a StreamReader. Each handler loops over full reads, times them with Now
' and shows seconds in its own box.
Imports System.IO

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'Der Aufruf ist für den Windows Form-Designer erforderlich.
		InitializeComponent()

	End Sub

	''' <summary>
	''' Der Haupteinstiegspunkt für die Anwendung.
	''' </summary>
	<STAThread()> _
	Public Shared Sub Main()
		System.Windows.Forms.Application.Run(New Form1)
	End Sub

	Private Sub btnReadOld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadOld.Click
		Dim startTime As Date = Now
		Dim i As Integer = 0

		' With i starting at 0 and the test i <= 10000 after the body, the file is read 10,001
		' times; only the last read's text remains in TextBox1.
		Do
			FileOpen(1, "C:\Test.ini", OpenMode.Input)
			TextBox1.Text = InputString(1, CInt(FileLen("C:\Test.ini")))
			FileClose(1)
			i += 1
		Loop While i <= 10000
		Dim endTime As Date = Now

		' 25,000,000 ticks shows as "2.50 sec".
		txtTimeOld.Text = ((endTime.Ticks - startTime.Ticks) / TimeSpan.TicksPerSecond).ToString("0.00 ""sec""")
	End Sub

	Private Sub btnReadNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadNew.Click
		Dim startTime As Date = Now
		Dim objFileReader As StreamReader
		Dim objFileStream As FileStream
		Dim i As Integer = 0

		' Uses the same loop count as the legacy handler, so the two timings are directly
		' comparable.
		Do
			objFileStream = New FileStream("C:\Test.ini", FileMode.Open, FileAccess.Read)
			objFileReader = New StreamReader(objFileStream)
			objFileReader.BaseStream.Seek(0, SeekOrigin.Begin)
			TextBox1.Text = objFileReader.ReadToEnd()
			objFileReader.Close()
			objFileStream.Close()
			i += 1
		Loop While i <= 10000
		Dim endTime As Date = Now

		txtTimeNew.Text = ((endTime.Ticks - startTime.Ticks) / TimeSpan.TicksPerSecond).ToString("0.00 ""sec""")

	End Sub
End Class
