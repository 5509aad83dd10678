Imports System.IO

''' <summary>
''' File > Print: the configuration's names and values, in the chosen language, go to the
''' temporary file beside the program and from there to the default printer (a cups-pdf printer
''' here, whose PDF is read back with pdftotext).
''' </summary>
Public Class PrintTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Program.Stop())
    End Sub

    <Theory>
    <InlineData("0", "控制器型号=HGM8152", "参数", "三相四线")>
    <InlineData("2", "控制器型號=HGM8152", "參數", "三相四線")>
    <InlineData("1", "Controller Type=HGM8152", "Parameter ", "3P4W")>
    Public Sub PrintListsTheModelsConfigurationInTheChosenLanguage(ByVal language As String, ByVal header As String,
                                                                  ByVal parameter As String, ByVal acSystem As String)
        ' cups-pdf writes each job as a PDF into the PDF folder of the job's owner.
        Dim pdfFolder = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim printer As Boolean = Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0
        Dim before = If(Directory.Exists(pdfFolder), Directory.GetFiles(pdfFolder, "*.pdf"), New String() {})
        Dim expected As New List(Of String)
        Ui.Run(Sub()
                   Dim main = Program.Start("HGM8152", language)
                   Dim inputs = If(language = "0", Define.ConfigControl.Input_C, If(language = "2", Define.ConfigControl.Input_TW, Define.ConfigControl.Input_E))
                   expected.Add(header)
                   expected.Add(parameter & "0=" & acSystem)
                   ' Register 44 holds a value past the end of the action list: it prints as its number.
                   expected.Add(parameter & "44=" & Define.IndataConfig(44))
                   expected.Add(parameter & "1=" & Define.IndataConfig(1))
                   expected.Add(parameter & "276=" & Define.IndataConfig(276))
                   ' Input port 1's function, named from the model's own input list.
                   expected.Add(parameter & "533=" & inputs(Define.IndataConfig(533)))
                   main.打印PToolStripMenuItem.PerformClick()
               End Sub)
        Dim written = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PrintConfigHGM7XXXTemp.hgm"))
        For Each line In expected
            Assert.Contains(line & vbCrLf, written)
        Next

        ' Without a printer PrintDocument.Print fails and the routine says so; the file stays.
        If Not printer Then Return
        Assert.Equal(1, Ui.Messages.Count)
        Assert.EndsWith(Common.Info(ParaSet.info_Text.打印完毕), Ui.Messages(0))
        ' cups-pdf writes the file while Ghostscript converts the job; the job's PDF is the new one
        ' whose text pdftotext reads with the listing's first line in it.
        Dim text As String = ""
        Dim until = DateTime.Now.AddSeconds(30)
        While Not text.Contains(expected(0)) AndAlso DateTime.Now < until
            Threading.Thread.Sleep(200)
            If Not Directory.Exists(pdfFolder) Then Continue While
            For Each pdf In Directory.GetFiles(pdfFolder, "*.pdf").Except(before)
                Dim reader = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {
                                                      .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                text = reader.StandardOutput.ReadToEnd()
                reader.WaitForExit()
                If text.Contains(expected(0)) Then File.Delete(pdf) : Exit For
            Next
        End While
        For Each line In expected
            Assert.Contains(line, text)
        Next
    End Sub
End Class
