' Manages favourites that are stored as value pairs under HKCU\Software\LS_Archiver\Favorites: one
' value holds the favourite's text, and a companion named "D" plus that value's name holds its
' description. ShowFavorites rebuilds the list view from these pairs. Delete and Edit remove pairs
' by matching a value's data against an item's text. Add and Edit open AddToFavorites modally,
' then reload the list from the registry.
Option Strict Off
Option Explicit On 
Imports Microsoft.Win32

Partial Public Class EditFavorites
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim newform As New AddToFavorites(False)
        newform.ShowDialog()
        Call ShowFavorites()
    End Sub

    Public Sub ShowFavorites()
        Dim regKey, parentKey As RegistryKey
        Dim valueNames() As String
        Dim itemSel, itemSelD, temp As String
        Dim i, j, k As Integer
        Dim numberItem As Integer

        regKey = Registry.CurrentUser
        ' The key is there: frmMain.controlFavorites creates it before the favourites dialog opens.
        parentKey = regKey.OpenSubKey("Software\LS_Archiver\Favorites", True)
        valueNames = parentKey.GetValueNames

        numberItem = -1
        lvEdit.Items.Clear()
        If valueNames.Length > 0 Then
            For i = 0 To valueNames.Length - 1 ' Prumo de todos os nomes registados na base de dados.
                ' Any value whose name starts with "D" is treated as a description and is not
                ' listed on its own.
                If valueNames(i).Chars(0) <> "D" Then
                    ' Esta comparação visa diferenciar o valor com a descrição do nome da descrição(este tem um D antes). Ver [A]
                    numberItem += 1
                    ' numberItem is used as the image index and also tracks the new item's
                    ' position, so the description below attaches to that row.
                    lvEdit.Items.Add(parentKey.GetValue(valueNames(i)), numberItem)
                    itemSel = valueNames(i) ' O nome que interessa, ou seja, desta iteraçao
                    itemSelD = "D" & valueNames(i) ' O nome da respectiva descrição
                    itemSelD.TrimStart(" ")
                    ' This scans for the name "D"+name. A match becomes SubItems(1), which
                    ' btnEdit_Click reads back as the description.
                    For j = 0 To valueNames.Length - 1 ' Prumo igual ao anterior, apenas para obter a descricao
                        temp = valueNames(j)
                        temp.TrimStart(" ")
                        If temp = itemSelD Then
                            lvEdit.Items(numberItem).SubItems.Add(parentKey.GetValue(valueNames(j)))
                        End If
                    Next
                End If
            Next
        End If
        parentKey.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim i, j As Integer

        j = 0
        ' j counts the removals so far, and i - j corrects for rows shifting up. With A, B and C
        ' where A and B are selected, A and B are both read at index 0, then C.
        For i = 0 To lvEdit.Items.Count - 1
            If lvEdit.Items.Item(i - j).Selected Then
                DeleteRegister(lvEdit.Items.Item(i - j).Text)
                lvEdit.Items.RemoveAt(i - j)
                j = j + 1
            End If
        Next

    End Sub

    Private Sub DeleteRegister(ByVal Item As String)
        Dim regKey, parentKey As RegistryKey
        Dim valueNames() As String
        Dim temp As String
        Dim i As Integer

        regKey = Registry.CurrentUser
        parentKey = regKey.OpenSubKey("Software\LS_Archiver\Favorites", True)
        valueNames = parentKey.GetValueNames

        If valueNames.Length > 0 Then
            For i = 0 To valueNames.Length - 1
                ' Every value whose data equals the item's text is removed together with its "D"
                ' companion. DeleteValue throws if that companion is missing.
                If parentKey.GetValue(valueNames(i)) = Item Then
                    temp = "D" & valueNames(i)
                    parentKey.DeleteValue(valueNames(i))
                    parentKey.DeleteValue(temp)
                End If
            Next
        End If
        parentKey.Close()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim form As AddToFavorites
        Dim i, j As Integer

        j = 0
        For i = 0 To lvEdit.Items.Count - 1
            ' Only the first selected row is edited. Exit For also avoids reading indices that
            ' shifted after RemoveAt.
            If lvEdit.Items(i).Selected Then
                form = New AddToFavorites(True)
                form.txtAdd.Text = lvEdit.Items(i).Text
                form.txtDescription.Text = lvEdit.Items(i).SubItems(1).Text
                form.lbAdd.Text = "Edit favorites"
                form.Text = "Editing favorites..."
                ' The old pair is removed before the dialog opens, and the list is rebuilt from
                ' the registry after it closes.
                DeleteRegister(lvEdit.Items(i).Text)
                lvEdit.Items.RemoveAt(i)
                form.ShowDialog()
                Call ShowFavorites()
                Exit For
            End If
        Next
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

End Class
