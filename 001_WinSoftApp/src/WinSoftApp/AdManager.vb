Imports System
Imports System.Drawing
Imports System.Xml.XPath
Imports System.IO
Imports System.Net

Namespace WinSoftApp
Module AdManager


    ''' <summary>
    ''' The image goes straight into the main window, and the function returns Nothing.
    ''' </summary>
    Public Function GetAd(ByVal url As String)

        ' An ad that cannot be fetched, as when offline, also leaves the previous ad in place.
        Try
        Dim webClient As New WebClient
        Dim HttResult As Byte() = webClient.DownloadData(url)
        webClient.Dispose()
        Dim ms As New MemoryStream(HttResult)

        Try
            ' Bytes that cannot be decoded leave the previous ad in place.
            My.Forms.MainWindow.AdPictureBox.Image = New Bitmap(ms)
        Catch ex As Exception

        End Try
        Catch ex As WebException
        End Try


        Return Nothing
    End Function


End Module
End Namespace
