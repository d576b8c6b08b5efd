Imports System.IO
Imports System.Net
Namespace WinSoftApp
Module DownloadClass
    ''' <summary>
    ''' Returns 0 on success and 1 after any exception, which is first shown in a message box.
    ''' Download_Click relies on that 0 before running the file.
    ''' </summary>
    Public Function GetFile(ByVal Link As String, Optional ByVal Path As String = Nothing)
        Dim Darn As String = String.Empty
        Dim FName As String = String.Empty

        Try
            Using wc As New System.Net.WebClient
            Darn = Link
            If Path = "" Then
                Path = Environment.CurrentDirectory
            End If
            FName = System.IO.Path.GetFileName(Darn.Substring(Darn.LastIndexOf("/") + 1))
            If Not File.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
            ' This saves the file as Path\FName and overwrites any file already there with that
            ' name.
            wc.DownloadFile(Darn, Path + "\" + FName)
            End Using

        Catch lol As System.Net.HttpListenerException
            MsgBox("Error accessing " & Darn & " - " & lol.Message)
            Return 1
        Catch bsod As Exception
            MsgBox("Error accessing " & Darn & " - " & bsod.Message)
            Return 1

        End Try

        Return 0
    End Function
End Module
End Namespace
