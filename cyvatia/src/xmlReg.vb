Imports System.Xml.Linq

''' <summary>
''' The program's settings store: GetSetting, SaveSetting, DeleteSetting and GetAllSettings as
''' in VB, kept in XML files in App_Path(). The application "V4" is V4.xml, "User" is User.xml
''' and any other is App_Path() &amp; name &amp; ".xml". Each file holds section elements with
''' key elements, their names in attributes. The file is read on every Get and written on every
''' Save, as several instances live at once and the files are replaced while they do.
''' </summary>
Public Class xmlReg

    Public Sub New(ByVal blnCreate As Boolean)
    End Sub

    Private Function FileOf(ByVal appName As String) As String
        Return App_Path() & appName & ".xml"
    End Function

    Private Function Load(ByVal appName As String) As XDocument
        If IO.File.Exists(FileOf(appName)) Then Return XDocument.Load(FileOf(appName))
        Return New XDocument(New XElement("settings"))
    End Function

    Private Function SectionOf(ByVal doc As XDocument, ByVal section As String) As XElement
        Return doc.Root.Elements("section").FirstOrDefault(Function(s) String.Equals(CStr(s.@name), section, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function KeyOf(ByVal sect As XElement, ByVal key As String) As XElement
        If sect Is Nothing Then Return Nothing
        Return sect.Elements("key").FirstOrDefault(Function(k) String.Equals(CStr(k.@name), key, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Function GetSetting(ByVal appName As String, ByVal section As String, ByVal key As String, Optional ByVal [default] As String = "") As String
        Dim k As XElement = KeyOf(SectionOf(Load(appName), section), key)
        If k Is Nothing Then Return [default]
        Return k.@value
    End Function

    Public Sub SaveSetting(ByVal appName As String, ByVal section As String, ByVal key As String, ByVal setting As String)
        Dim doc As XDocument = Load(appName)
        Dim sect As XElement = SectionOf(doc, section)
        If sect Is Nothing Then
            sect = New XElement("section", New XAttribute("name", section))
            doc.Root.Add(sect)
        End If
        Dim k As XElement = KeyOf(sect, key)
        If k Is Nothing Then
            sect.Add(New XElement("key", New XAttribute("name", key), New XAttribute("value", setting)))
        Else
            k.@value = setting
        End If
        doc.Save(FileOf(appName))
    End Sub

    ''' <summary>Removes the key and returns how many were removed, as text.</summary>
    Public Function DeleteSetting(ByVal appName As String, ByVal section As String, ByVal key As String) As String
        Dim doc As XDocument = Load(appName)
        Dim k As XElement = KeyOf(SectionOf(doc, section), key)
        If k Is Nothing Then Return "0"
        k.Remove()
        doc.Save(FileOf(appName))
        Return "1"
    End Function

    ''' <summary>The keys and values of a section in stored order, (i, 0) key and (i, 1) value,
    ''' or Nothing when the section is empty.</summary>
    Public Function GetAllSettings(ByVal appName As String, ByVal section As String) As String(,)
        Dim sect As XElement = SectionOf(Load(appName), section)
        If sect Is Nothing OrElse Not sect.Elements("key").Any() Then Return Nothing
        Dim keys As List(Of XElement) = sect.Elements("key").ToList()
        Dim result(keys.Count - 1, 1) As String
        For i As Integer = 0 To keys.Count - 1
            result(i, 0) = keys(i).@name
            result(i, 1) = keys(i).@value
        Next
        Return result
    End Function

End Class
