Imports Microsoft.VisualBasic
Module ClasseMain


    Sub Main(ByVal ParamArray Args() As String)

        ' One to three arguments mean compression, and four mean PDF/A conversion. Any other count
        ' only shows the warning.
        If Args.Length = 1 Then
            Ottimizza("", Args(0))

        ElseIf Args.Length = 2 Then
            Ottimizza(Args(0), Args(1))

        ElseIf Args.Length = 3 Then
            ' With three arguments the middle one is never read.
            Ottimizza(Args(0), Args(2))

        ElseIf Args.Length = 4 Then
            ConvertiPDFA(Args(0), Args(1), Args(2), Args(3))
        Else
            MsgBox("Sintassi non corretta nella chiamata del metodo Ottimizza.exe", vbExclamation)
        End If
    End Sub

    Sub Ottimizza(ByVal parametro As String, ByVal filePDF As String)

        Dim pdfLibre As DebenuPDFLibraryAX1312.PDFLibrary = Nothing

        Try
            pdfLibre = CreateObject("DebenuPDFLibraryAX1312.PDFLibrary")
            Dim risultato As Integer
            risultato = pdfLibre.UnlockKey("YOUR-DEBENU-UNLOCK-KEY")

        Catch ex As Exception
            MsgBox("errore nelle librerie di sistema", vbExclamation)

        End Try

        ' Every ".pdf" in the path, in any case, gets the suffix, so "C:\doc\a.PDF" becomes
        ' "C:\doc\a-tmp.pdf". The source file is left in place and the result stays in this file.
        Dim fileAppoggio As String = Replace(filePDF, ".pdf", "-tmp.pdf", Compare:=CompareMethod.Text)

        Dim appPath As String = My.Application.Info.DirectoryPath & "\plop.exe"

        Try
            'ottimizzazione
            Dim startInfo As New ProcessStartInfo(appPath)

            With startInfo
                .Verb = "open"
                .Arguments = " --plopopt ""license=YOUR-PLOP-LICENSE-KEY "" --outfile """ + fileAppoggio + """ """ + filePDF + """"
                .WindowStyle = ProcessWindowStyle.Hidden
            End With

            Dim oProcessIt As New Process
            With oProcessIt
                .StartInfo = startInfo
                .Start()
                ' Blocks until plop exits, because the temp file must be fully written before it
                ' is loaded below.
                .WaitForExit()
            End With

            'Sovrascrittura del producer con nome scelto da noi
            pdfLibre.LoadFromFile(fileAppoggio, "")
            pdfLibre.SetInformation(6, "SySpooler.Net")
            pdfLibre.SaveToFile(fileAppoggio)
            ' Releases the loaded document so the library no longer holds the temp file.
            pdfLibre.RemoveDocument(pdfLibre.SelectedDocument)
            pdfLibre = Nothing

        Catch ex As Exception
            MsgBox("errore ottimizzazione", vbExclamation)
        End Try

    End Sub

    Sub ConvertiPDFA(ByVal parametroPdfa As String, ByVal parametroPassword As String, ByVal filePDF As String, ByVal fileAppoggio As String)
        Dim appPath As String = My.Application.Info.DirectoryPath & "\pdf2pdf.exe"

        Try
            Dim startInfo As New ProcessStartInfo(appPath)

            With startInfo
                .Verb = "open"
                .Arguments = "-mp -v " + parametroPdfa + " " + parametroPassword + " """ + filePDF + """ """ + fileAppoggio + """"
                Debug.Print(appPath & " " & startInfo.Arguments)
                .WindowStyle = ProcessWindowStyle.Hidden
            End With

            Dim oProcessIt As New Process

            With oProcessIt
                .StartInfo = startInfo
                .Start()
                ' The caller returns only after pdf2pdf has exited, with its exit code.
                .WaitForExit()
                Environment.ExitCode = .ExitCode
            End With
        Catch ex As Exception
            Environment.ExitCode = 1
            MsgBox("errore conversione PFDA", vbExclamation)
        End Try
    End Sub
End Module
