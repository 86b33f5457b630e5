' Stand-in for PLOP, the licensed PDF optimizer, which is not available here. Its licence check
' stays in force and no key is valid: it writes nothing, says on standard error that the licence
' key is refused, naming the input and the --outfile it was asked for, and exits with code 1.
Module Plop

    Function Main(ByVal args() As String) As Integer
        Dim outFile As String = ""
        Dim inFile As String = ""
        Dim i As Integer = 0
        Do While i < args.Length
            Select Case args(i)
                Case "--outfile"
                    i += 1
                    outFile = args(i)
                Case "--plopopt"
                    i += 1
                Case Else
                    inFile = args(i)
            End Select
            i += 1
        Loop
        Console.Error.WriteLine("plop: licence key refused; nothing written for """ & inFile & """ (--outfile """ & outFile & """)")
        Return 1
    End Function
End Module
