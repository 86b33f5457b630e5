' Starts the built Ottimizza.exe under mono, with the stand-ins beside it, on the display that
' xvfb-run gives. Every wait is bounded, so that no test can hang.
Public Class OttimizzaTests

    ''' <summary>
    ''' Base folder of the test assembly. Avvia runs Ottimizza.exe from here, so the build must
    ''' place the exe and its helper executables beside the tests.
    ''' </summary>
    Private Shared ReadOnly Cartella As String = AppDomain.CurrentDomain.BaseDirectory

    Private Shared Function Esegui(ByVal comando As String, ByVal argomenti As String) As Process
        ' Both output streams are redirected, which needs UseShellExecute off. Callers must drain
        ' the streams, or a child that fills a pipe blocks.
        Return Process.Start(New ProcessStartInfo(comando, argomenti) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
    End Function

    Private Shared Function Avvia(ByVal cartellaExe As String, ByVal argomenti As String) As Process
        ' Only the exe path is quoted here. The caller quotes each argument itself, because
        ' argomenti is appended unchanged.
        Return Esegui("mono", """" & Path.Combine(cartellaExe, "Ottimizza.exe") & """ " & argomenti)
    End Function

    ' Runs Ottimizza.exe from the build folder and returns what it wrote on standard error.
    Private Shared Function Ottimizza(ByVal argomenti As String, ByRef codice As Integer) As String
        Dim p As Process = Avvia(Cartella, argomenti)
        ' Both streams are read asynchronously before waiting, so neither pipe fills and stalls
        ' the child into a spurious timeout.
        Dim uscita = p.StandardOutput.ReadToEndAsync()
        Dim errori = p.StandardError.ReadToEndAsync()
        ' The program gets sixty seconds and is then killed. Both reads must then finish within
        ' five seconds each.
        If Not p.WaitForExit(60000) Then p.Kill()
        Assert.True(p.HasExited AndAlso errori.Wait(5000) AndAlso uscita.Wait(5000), "Ottimizza.exe did not end")
        codice = p.ExitCode
        Return errori.Result
    End Function

    ' Finds the message box of the running program, dismisses it and checks that the program ends.
    Private Shared Sub ChiudiAvviso(ByVal p As Process)
        Dim finestra As String = ""
        Dim limite As Date = Date.Now.AddSeconds(30)
        Try
            ' Polls every 300 ms for up to 30 seconds. It stops early if the program exits without
            ' a box, and then the NotEqual below fails.
            Do While finestra = "" AndAlso Date.Now < limite AndAlso Not p.HasExited
                Threading.Thread.Sleep(300)
                Dim cerca As Process = Esegui("xdotool", "search --name ^Ottimizza$")
                ' The anchored pattern matches only the exact title. ReadLine gives Nothing when
                ' no window matches, and appending "" turns that into "", so the loop keeps
                ' polling.
                If cerca.WaitForExit(5000) Then finestra = cerca.StandardOutput.ReadLine() & ""
            Loop
            Assert.NotEqual("", finestra)
            Esegui("xdotool", "key --window " & finestra & " Return").WaitForExit(5000)
            Assert.True(p.WaitForExit(10000), "Ottimizza.exe did not end after the box")
        Finally
            ' Kills the program even after a failed assertion, so no process outlives the test.
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub

    Private Shared Function CartellaNuova() As String
        ' Each test gets its own random folder under the temp path, so directory listings see only
        ' its own files.
        Dim cartellaTest As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(cartellaTest)
        Return cartellaTest
    End Function

    Private Shared Sub CreaPdf(ByVal filePDF As String, ByVal opzioni As String)
        ' Ghostscript draws one line on one page. opzioni can add settings such as passwords.
        Dim gs As Process = Esegui("gs", "-q -sDEVICE=pdfwrite " & opzioni & " -o """ & filePDF & """ -c ""72 72 moveto 300 500 lineto stroke showpage""")
        Assert.True(gs.WaitForExit(60000) AndAlso gs.ExitCode = 0, "gs could not write " & filePDF)
    End Sub

    ''' <summary>
    ''' The expected temporary name keeps the base name's case and adds -tmp.pdf, so FATTURA.PDF
    ''' gives FATTURA-tmp.pdf.
    ''' </summary>
    <Theory>
    <InlineData("", "fattura.pdf", "fattura-tmp.pdf")>
    <InlineData("""-param"" ", "fattura.pdf", "fattura-tmp.pdf")>
    <InlineData("""-param"" ""ignorato"" ", "fattura.pdf", "fattura-tmp.pdf")>
    <InlineData("", "FATTURA.PDF", "FATTURA-tmp.pdf")>
    Public Sub CompressioneArrivaAlRifiutoDellaLicenzaDiPlop(ByVal parametri As String, ByVal nome As String, ByVal appoggio As String)
        Dim cartellaTest As String = CartellaNuova()
        Dim filePDF As String = Path.Combine(cartellaTest, nome)
        CreaPdf(filePDF, "")
        Dim originale As Byte() = File.ReadAllBytes(filePDF)
        Dim codice As Integer

        Dim errori As String = Ottimizza(parametri & """" & filePDF & """", codice)

        Assert.Contains("licence key refused", errori)
        Assert.Contains("""" & Path.Combine(cartellaTest, appoggio) & """", errori)
        ' The input must stay byte-identical, no temporary file may remain, and the exit code must
        ' be 0 even though the optimizer refused.
        Assert.Equal(originale, File.ReadAllBytes(filePDF))
        Assert.Equal({filePDF}, Directory.GetFiles(cartellaTest))
        Assert.Equal(0, codice)
    End Sub

    <Fact>
    Public Sub ConversioneConPasswordScriveUnPdfA2()
        Dim cartellaTest As String = CartellaNuova()
        Dim cifrato As String = Path.Combine(cartellaTest, "cifrato.pdf")
        Dim pdfa As String = Path.Combine(cartellaTest, "pdfa.pdf")
        CreaPdf(cifrato, "-sOwnerPassword=proprietario -sUserPassword=PASSWORD")
        Dim codice As Integer

        ' Each option and its value sit inside one pair of quotes, so they reach the program as
        ' one argument.
        Ottimizza("""-cl pdfa-2b"" ""-pw PASSWORD"" """ & cifrato & """ """ & pdfa & """", codice)

        Assert.True(File.Exists(pdfa), "no PDF/A output")
        ' Code page 28591 maps every byte to one character, so the binary PDF can be searched for
        ' the metadata text.
        Assert.Contains("pdfaid:part='2'", File.ReadAllText(pdfa, Text.Encoding.GetEncoding(28591)))
    End Sub

    <Fact>
    Public Sub NumeroDiArgomentiErratoMostraLAvviso()
        ChiudiAvviso(Avvia(Cartella, "a b c d e"))
    End Sub

    <Fact>
    Public Sub ConversioneSenzaPdf2pdfMostraLErrore()
        Dim cartellaTest As String = CartellaNuova()
        File.Copy(Path.Combine(Cartella, "Ottimizza.exe"), Path.Combine(cartellaTest, "Ottimizza.exe"))
        ' Only the exe is copied, so its helper tools are absent. The empty quoted argument keeps
        ' the count at four.
        ChiudiAvviso(Avvia(cartellaTest, """-cl pdfa-2b"" """" in.pdf out.pdf"))
    End Sub
End Class
