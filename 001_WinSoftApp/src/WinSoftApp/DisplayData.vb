' Holds a shared item-adding method that ignores its arguments and always returns False.
Namespace WinSoftApp
Public Class DisplayData
    Public Shared Function addItemToMain(ByVal id, ByVal name, ByVal description, Optional ByVal Image = Nothing) As Boolean
        Return False
    End Function
End Class
End Namespace
