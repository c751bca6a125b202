Imports System.IO

''' <summary>
''' The settings file: "[Section]" lines, each followed by its "Key=Value" lines; a line starting
''' with ";" is commented out. Sections are kept sorted with SectionComparer, so section and key
''' names are found whatever their case.
''' </summary>
Public Class IniFile

    Public Class Key
        Public Name As String
        Public Value As String
        Public IsCommented As Boolean
        Public Comment As String

        Public Sub New(ByVal KeyName As String, ByVal KeyValue As String, Optional ByVal KeyIsCommented As Boolean = False, Optional ByVal KeyComment As String = Nothing)
            Name = KeyName
            Value = KeyValue
            IsCommented = KeyIsCommented
            Comment = KeyComment
        End Sub
    End Class

    Private Sections As New ArrayList()
    Private Comparer As New SectionComparer()

    ''' <summary>
    ''' A file that does not exist yet loads as empty, so its keys read as Nothing.
    ''' </summary>
    Public Sub New(ByVal FileName As String, Optional ByVal LoadNow As Boolean = False)
        If LoadNow AndAlso File.Exists(FileName) Then Load(FileName)
    End Sub

    Public Sub Load(ByVal FileName As String)
        Dim current As Section = Nothing
        Dim comment As String = Nothing
        For Each line As String In File.ReadAllLines(FileName)
            Dim text As String = line.Trim()
            Dim commented As Boolean = text.StartsWith(";")
            If commented Then text = text.Substring(1).Trim()
            If text.StartsWith("[") AndAlso text.EndsWith("]") Then
                AddSection(text.Substring(1, text.Length - 2), commented)
                current = GetSection(text.Substring(1, text.Length - 2))
            ElseIf text.IndexOf("=") > 0 AndAlso Not current Is Nothing Then
                current.Add(New Key(text.Substring(0, text.IndexOf("=")).Trim(), text.Substring(text.IndexOf("=") + 1).Trim(), commented, comment))
                comment = Nothing
            ElseIf commented Then
                comment = text
            End If
        Next
    End Sub

    Public Function GetSection(ByVal SectionName As String) As Section
        Dim i As Integer = Sections.BinarySearch(New Section(SectionName), Comparer)
        If i < 0 Then Return Nothing
        Return CType(Sections(i), Section)
    End Function

    Public Sub AddSection(ByVal SectionName As String, Optional ByVal IsCommented As Boolean = False)
        If GetSection(SectionName) Is Nothing Then
            Sections.Add(New Section(SectionName, IsCommented))
            Sections.Sort(Comparer)
        End If
    End Sub

    Private Function GetKey(ByVal KeyName As String, ByVal SectionName As String) As Key
        Dim s As Section = GetSection(SectionName)
        If s Is Nothing Then Return Nothing
        For Each k As Key In s
            If String.Compare(k.Name, KeyName, True) = 0 Then Return k
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Sets the value of a key that is already there; otherwise adds the key, and its section when
    ''' that is missing too.
    ''' </summary>
    Public Sub AddKey(ByVal KeyName As String, ByVal Value As String, ByVal SectionName As String, Optional ByVal IsCommented As Boolean = False, Optional ByVal Comment As String = Nothing)
        Dim k As Key = GetKey(KeyName, SectionName)
        If k Is Nothing Then
            AddSection(SectionName)
            GetSection(SectionName).Add(New Key(KeyName, Value, IsCommented, Comment))
        Else
            k.Value = Value
            k.IsCommented = IsCommented
        End If
    End Sub

    Public Sub ChangeValue(ByVal KeyName As String, ByVal SectionName As String, ByVal Value As String)
        AddKey(KeyName, Value, SectionName)
    End Sub

    ''' <summary>
    ''' Returns Nothing for a key that is missing or commented out.
    ''' </summary>
    Public Function GetKeyValue(ByVal KeyName As String, ByVal SectionName As String) As String
        Dim k As Key = GetKey(KeyName, SectionName)
        If k Is Nothing OrElse k.IsCommented Then Return Nothing
        Return k.Value
    End Function

    Public Sub Save(ByVal FileName As String)
        Dim w As New StreamWriter(FileName, False)
        For Each s As Section In Sections
            w.WriteLine(IIf(s.IsCommented, ";", "") & "[" & s.Name & "]")
            For Each k As Key In s
                If Not k.Comment Is Nothing Then w.WriteLine(";" & k.Comment)
                w.WriteLine(IIf(k.IsCommented, ";", "") & k.Name & "=" & k.Value)
            Next
            w.WriteLine()
        Next
        w.Close()
    End Sub

End Class
