Imports System.Xml
Namespace WinSoftApp
Module ReadXML
    ''' <summary>
    ''' Returns an empty string when the file does not exist. Otherwise the root must contain
    ''' MainElement with ChildElement inside it; if either is absent, SelectSingleNode yields
    ''' Nothing and the next access throws.
    ''' </summary>
    Public Function Read(ByVal File As String, ByVal MainElement As String, ByVal ChildElement As String) As String
        Dim DictonaryFile As String = File
        Dim ReplyDict As String = String.Empty
        If Not System.IO.File.Exists(DictonaryFile) Then
            Return ""
        End If
        Dim docXML As XmlDocument = New XmlDocument
        ' With no resolver, external resources referenced by the document are not fetched during
        ' Load.
        docXML.XmlResolver = Nothing
        Dim loaded As Boolean = False

        docXML.Load(DictonaryFile)
        ' The name is evaluated as an XPath relative to the root element. For example,
        ' "UserConfig" matches a UserConfig child of the root.
        Dim basenode As XmlNode = docXML.DocumentElement.SelectSingleNode(MainElement)
        Dim subnode As XmlNode = basenode.SelectSingleNode(ChildElement)

        ReplyDict = subnode.InnerText
        If (ReplyDict <> "") Then
            Return ReplyDict
        End If
        Return ReplyDict
    End Function
    ''' <summary>
    ''' Returns False only when the file is missing. Otherwise it sets the child's text and writes
    ''' the whole document back to the same path.
    ''' </summary>
    Public Function Modify(ByVal File As String, ByVal MainElement As String, ByVal ChildElement As String, ByVal Value As String)
        Dim DictonaryFile As String = File
        Dim ReplyDict As String = String.Empty
        If Not System.IO.File.Exists(DictonaryFile) Then
            Return False
        End If
        Dim docXML As XmlDocument = New XmlDocument
        docXML.XmlResolver = Nothing
        Dim loaded As Boolean = False
        docXML.Load(DictonaryFile)

        'Logic

        Dim basenode As XmlNode = docXML.DocumentElement.SelectSingleNode(MainElement)
        Dim subnode As XmlNode = basenode.SelectSingleNode(ChildElement)
        subnode.InnerText = Value
        ' The save rewrites the entire file, so every other element is kept as it was loaded.
        docXML.Save(File)
    End Function
End Module
End Namespace
