' Stand-in for the installers and programs that the catalogue and version.txt name: each start
' records its own path and arguments, one line, in the file that STUBS_LOG names.
Module Standin
    Sub Main(ByVal args As String())
        IO.File.AppendAllText(Environment.GetEnvironmentVariable("STUBS_LOG"), "started " & Reflection.Assembly.GetExecutingAssembly().Location & " " & String.Join(" ", args) & Environment.NewLine)
    End Sub
End Module
