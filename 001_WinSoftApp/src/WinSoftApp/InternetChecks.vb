Imports System.Net.NetworkInformation

Namespace WinSoftApp
Public Class InternetChecks
    ' This checks to see if there is a change in the internet connection. It does this by checking network changes to see if there is a real connection.
    Public Shared Function NetworkStateChange(ByVal sender As System.Object, ByVal e As System.Net.NetworkInformation.NetworkAvailabilityEventArgs) As Boolean
        Try
            If e.IsAvailable = True And CheckInternetSvr() = True Then
                InternetBack()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return True
    End Function
    Public Shared Function ServerDown() As Boolean
        Return True
    End Function
    Public Shared Function NoInternet() As Boolean
        Return True
    End Function
    Public Shared Function InternetBack() As Boolean
        MySQLManager.Connect()
        Return True
    End Function
    ' This code attempts a ping on google and bing. If they are not pinable than the software considers the internet to be offline
    Public Shared Function CheckInternetSvr() As Boolean
        MainWindow.ConnectImage.Image = My.Resources.world
        Try
            If Not My.Computer.Network.Ping("google.com") Then Throw New PingException("google.com")
            If Not My.Computer.Network.Ping("bing.com") Then Throw New PingException("bing.com")
        Catch ex As Exception
            MySQLManager.InternetConnection = False
            MainWindow.ConnectImage.Image = My.Resources.world_delete
            NoInternet()
            Return False
        End Try
        ' If we are able to ping google than the internet is online.
        ' Then the repo server that MySQLManager connects to must answer as well.
        Try
            If MySQLManager.InternetConnection = True Then
                    If Not My.Computer.Network.Ping(MySQLManager.Host) Then Throw New PingException(MySQLManager.Host)
            End If
        Catch ex As Exception
            MySQLManager.ServerDown = True
            MainWindow.ConnectImage.Image = My.Resources.world_delete
            ServerDown()
            Return False
        End Try
        ' We can assume that the server is online and running.
        Return True
    End Function
End Class
End Namespace
