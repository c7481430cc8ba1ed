' Stand-in for cylerix.exe, the product's main program, whose source (with its hidden updates check
' against the maker's server) is not part of this project. It only reports how it was started: one
' line with its arguments, written to standard output and appended to cylerix.log in its working
' directory.
Namespace ElleDor
Module cylerix
    Sub Main(ByVal args As String())
        Dim line As String = "cylerix.exe " & String.Join(" ", args)
        Console.WriteLine(line)
        IO.File.AppendAllText("cylerix.log", line & Environment.NewLine)
    End Sub
End Module
End Namespace
