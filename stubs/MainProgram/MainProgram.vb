' Stand-in for the main program that SeltaLor starts after its update check, which can't be had
' here: it appends "started" and its arguments to <its exe name>.log in the current directory,
' prints that line and ends.
Module MainProgram
    Sub Main(ByVal args() As String)
        Dim line As String = ("started " & String.Join(" ", args)).TrimEnd()
        IO.File.AppendAllText(IO.Path.ChangeExtension(IO.Path.GetFileName(AppDomain.CurrentDomain.FriendlyName), ".log"), line & Environment.NewLine)
        Console.WriteLine(line)
    End Sub
End Module
