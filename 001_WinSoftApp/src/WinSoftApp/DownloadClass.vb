Imports System.IO
Imports System.Net
Namespace WinSoftApp
Module DownloadClass
    Public Function GetFile(ByVal Link As String, Optional ByVal Path As String = Nothing)
        Dim Darn As String = String.Empty
        Dim FName As String = String.Empty

        Try
            Dim wc As New System.Net.WebClient
            Darn = Link
            If Link = "" Then
                Link = Environment.CurrentDirectory
            End If
            FName = System.IO.Path.GetFileName(Darn.Substring(Darn.LastIndexOf("/") + 1))
            If Not File.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
            wc.DownloadFile(Darn, Path + "\" + FName)

        Catch lol As System.Net.HttpListenerException
            MsgBox("Error accessing " & Darn & " - " & lol.Message)
        Catch bsod As Exception
            MsgBox("Error accessing " & Darn & " - " & bsod.Message)

        End Try

        Return 0
    End Function
End Module
End Namespace
