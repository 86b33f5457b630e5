' Stand-in for pdf2pdf, the licensed PDF/A converter, which is not available here:
' pdf2pdf [options] INPUT OUTPUT, where -cl pdfa-1b|pdfa-2b|pdfa-3b picks the PDF/A part (2 when
' absent), -pw PASSWORD opens an encrypted input, -v prints the command it runs and -mp is
' accepted. It hands the conversion on to Ghostscript and exits with Ghostscript's exit code.
Module Pdf2Pdf

    Function Main(ByVal args() As String) As Integer
        Dim part As String = "2"
        Dim password As String = ""
        Dim verbose As Boolean = False
        Dim files As New List(Of String)
        Dim i As Integer = 0
        Do While i < args.Length
            Select Case args(i)
                Case "-cl"
                    i += 1
                    part = If(args(i) Like "pdfa-[123]b", args(i).Substring(5, 1), "")
                Case "-pw"
                    i += 1
                    password = args(i)
                Case "-v"
                    verbose = True
                Case "-mp"
                Case Else
                    files.Add(args(i))
            End Select
            i += 1
        Loop
        If files.Count <> 2 OrElse part = "" Then
            Console.Error.WriteLine("usage: pdf2pdf [-mp] [-v] [-cl pdfa-1b|pdfa-2b|pdfa-3b] [-pw PASSWORD] INPUT OUTPUT")
            Return 2
        End If

        Dim gsArgs As String = "-dPDFA=" & part & " -dPDFACompatibilityPolicy=1 -sColorConversionStrategy=RGB -sDEVICE=pdfwrite"
        If password <> "" Then gsArgs &= " -sPDFPassword=""" & password & """"
        gsArgs &= " -o """ & files(1) & """ """ & files(0) & """"
        If verbose Then Console.WriteLine("gs " & gsArgs)
        Dim gs As Process = Process.Start(New ProcessStartInfo("gs", gsArgs) With {.UseShellExecute = False})
        gs.WaitForExit()
        Return gs.ExitCode
    End Function
End Module
