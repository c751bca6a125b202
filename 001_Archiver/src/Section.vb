' Represents a named section of a settings file as a list of its entries, with a flag marking a
' commented-out section. SectionComparer orders sections by name, ignoring case.
Imports System.Collections
Imports System

Public Class Section
    Inherits ArrayList

    Public Name As String
    Public IsCommented As Boolean

    Public Sub New(ByVal SectionName As String, Optional ByVal SectionIsCommented As Boolean = False)
        Name = SectionName
        IsCommented = SectionIsCommented
    End Sub

    ' Checks if two section are equal (comparision is based on section names and comment state)
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' Requires exactly the same runtime type, so a subclass of Section never equals a plain
        ' Section.
        If obj Is Nothing OrElse Not (Me.GetType() Is obj.GetType()) Then
            Return False
        End If

        Dim section1 As Section = CType(obj, Section)

        Return ((Name = section1.Name) And _
            (IsCommented = section1.IsCommented))
    End Function

    ' Returns hash code for the section
    Public Overrides Function GetHashCode() As Integer
        ' Only the name is hashed. Equal sections share a name, so their hash codes agree, as hash
        ' tables require.
        Return Name.GetHashCode
    End Function
End Class

Public Class SectionComparer
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' x and y are read through late binding, so any objects with a Name property work.
        ' Lowercasing makes "Beta" sort after "alpha".
        Dim Name1 As String = LCase(x.Name)
        Dim Name2 As String = LCase(y.Name)

        Return Name1.CompareTo(Name2)
    End Function
End Class
