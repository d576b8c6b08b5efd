' Picks the splash screen's minimum display time from whether a WSI folder exists under local
' application data, then continues normal startup.
Imports System
Imports System.Collections.ObjectModel

Namespace My
    Partial Class MyApplication
        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean

            ' A missing folder gives 6000 ms (six seconds); an existing one gives 1000 ms.
            If (Not System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\WSI")) Then
                Me.MinimumSplashScreenDisplayTime = 6000
            Else
                Me.MinimumSplashScreenDisplayTime = 1000
            End If


            Return MyBase.OnInitialize(commandLineArgs)

        End Function
    End Class
End Namespace
