' Stand-in for the maker's library mjXmlConfig: settings kept as key/value pairs in an XML
' file, with only the members that AMS calls.
Imports System.Xml.Linq

Namespace mjXmlConfig

    Public Class XmlConfig
        Private ReadOnly m_sPath As String
        Private ReadOnly m_Doc As XDocument

        ''' <summary>
        ''' A missing or unreadable file starts an empty set of settings.
        ''' </summary>
        Public Sub New(ByVal sPath As String)
            m_sPath = sPath
            Try
                m_Doc = XDocument.Load(sPath)
            Catch ex As Exception
                m_Doc = New XDocument(New XElement("settings"))
            End Try
        End Sub

        Public Function GetValue(ByVal sKey As String, ByVal sDefault As String) As String
            Dim el As XElement = Find(sKey)
            If el Is Nothing Then Return sDefault
            Return el.Value
        End Function

        Public Sub SetValue(ByVal sKey As String, ByVal sValue As String)
            Dim el As XElement = Find(sKey)
            If el Is Nothing Then
                m_Doc.Root.Add(New XElement("setting", New XAttribute("key", sKey), sValue))
            Else
                el.Value = sValue
            End If
        End Sub

        Public Sub Save()
            m_Doc.Save(m_sPath)
        End Sub

        Private Function Find(ByVal sKey As String) As XElement
            For Each el As XElement In m_Doc.Root.Elements("setting")
                If CStr(el.Attribute("key")) = sKey Then Return el
            Next
            Return Nothing
        End Function
    End Class

End Namespace
