' Stand-in for the command-line extraction tool (a host program that can't be had here).
' It prints each argument it receives on a line of its own, or a usage line when it gets none,
' and exits with 0.
Module Program
    Function Main(ByVal args As String()) As Integer
        If args.Length = 0 Then
            System.Console.WriteLine("usage: ExtractionTool [options] script input output")
        End If
        For Each arg As String In args
            System.Console.WriteLine(arg)
        Next
        Return 0
    End Function
End Module
