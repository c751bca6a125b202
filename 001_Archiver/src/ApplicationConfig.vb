' Holds a set of command objects that change and persist the main window's view settings. Each
' Command subclass takes its setting in the constructor. Its execute method applies that setting
' to a frmMain instance, working directly on the form's toolbar, status bar, menu check marks and
' ArchiveFilesList. Several also offer saveChanges, which opens the INI file at iniFilePath,
' updates one section/key pair and saves it back. Saving is separate from execute and does not
' depend on it. CommandList is an ArrayList-backed store for such commands, read back by index.
Option Strict On
Option Explicit On 

Imports Microsoft.Win32
Imports System.Collections
Imports System.Drawing
Imports System.Windows.Forms

Module ApplicationConfig

    ' interface
    Public MustInherit Class Command

        ' execute action
        Public MustOverride Sub execute(ByVal form As frmMain)

    End Class


    ''' <summary>
    ''' Ordered store of commands; getCmd casts the stored item back and throws for an index outside
    ''' 0 to getSize() - 1.
    ''' </summary>
    Public Class CommandList

        Private cmdList As New ArrayList()

        Public Function getSize() As Integer
            Return cmdList.Count
        End Function

        ' @add pattern to objects repository
        Public Sub addCmd(ByVal cmd As Command)
            cmdList.Add(cmd)
        End Sub

        Public Function getCmd(ByVal pos As Integer) As Command
            Return CType(cmdList(pos), Command)
        End Function

    End Class

    Public Class ToolBarCmd
        Inherits Command

        Private add As Boolean

        ' default constructor
        Public Sub New(ByVal addBar As Boolean)
            Me.add = addBar
        End Sub


        ''' <summary>
        ''' Always starts by docking the toolbar at the top through ToolBarPosCmd(1), which also
        ''' shows it and checks the menu item; the removal branch then overrides that layout.
        ''' </summary>
        Public Overrides Sub execute(ByVal form As frmMain)
            'Set the position
            Dim toolbar As New ToolBarPosCmd(1)
            toolbar.execute(form)

            If Not Me.add Then
                ' Remove
                form.MenuViewToolBar.Checked = False
                ' Without the toolbar the list moves up to y 21 and takes the form height minus
                ' 90, e.g. a 500-pixel form gives a 410-pixel list.
                form.ArchiveFilesList.Location = New System.Drawing.Point(0, 21)
                form.ArchiveFilesList.Height = form.Height - 90
                form.ArchiveFilesList.Width = form.Width

                form.FileInfoPanel.Location = New System.Drawing.Point(0, 0)

                form.ArchiveFilesList.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
                form.MainToolbar.Hide()
            Else
                ' Add ToolBar
                form.MenuViewToolBar.Checked = False
                form.MainToolbar.Show()
                Dim p As New ToolBarPosCmd(1)
                p.execute(form)
                ' Adding the toolbar also stores top alignment (position 1) in the INI file.
                p.saveChanges()
            End If
        End Sub

        ''' <summary>
        ''' Persists the show flag as Boolean text, "True" or "False", under section ToolBar, key
        ''' View.
        ''' </summary>
        Public Sub saveChanges()
            Dim inif As IniFile
            inif = New IniFile(iniFilePath, True)

            inif.ChangeValue("ToolBar", "View", Me.add.ToString)

            inif.Save(iniFilePath)

        End Sub


        Public Sub dispose()
            Finalize()
        End Sub

    End Class

    Public Class StatusBarCmd
        Inherits Command

        Private add As Boolean

        ' default constructor
        Public Sub New(ByVal addBar As Boolean)
            Me.add = addBar
        End Sub


        Public Overrides Sub execute(ByVal form As frmMain)
            If Not Me.add Then
                ' Remove
                form.MenuViewStatusBar.Checked = False
                form.Controls.Remove(form.StatusBar)
                ' The 22-pixel change is relative to the current height, so it relies on the list
                ' matching the bar's previous state; two removals in a row would grow the list by
                ' 44.
                form.ArchiveFilesList.Height += 22
                form.ArchiveFilesList.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            Else
                ' Add
                form.MenuViewStatusBar.Checked = True
                form.ArchiveFilesList.Height -= 22
                form.Controls.Add(form.StatusBar)
                form.ArchiveFilesList.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            End If
        End Sub

        Public Sub saveChanges()
            Dim inif As IniFile
            inif = New IniFile(iniFilePath, True)

            ' Stored as "True" or "False" under section StatusBar, key View.
            inif.ChangeValue("StatusBar", "View", Me.add.ToString)

            inif.Save(iniFilePath)

        End Sub


        Public Sub dispose()
            Finalize()
        End Sub

    End Class


    Public Class ArchiveFilesColumnCmd
        Inherits Command

        ''' <summary>
        ''' Column number into EnableArchColumns; on removal execute rewrites it to the ListView
        ''' column position, so the field does not keep its original value.
        ''' </summary>
        Private col As Integer
        Private add As Boolean

        ' default constructor
        Public Sub New(ByVal column As Integer, ByVal addCol As Boolean)
            col = column
            add = addCol
        End Sub

        Public Overrides Sub execute(ByVal form As frmMain)
            If Me.add = True Then
                form.EnableArchColumns(Me.col) = True
                ' Adding only marks the column enabled and sets updateArchiveList; no ListView
                ' column is inserted here.
                form.updateArchiveList = True
            Else
                form.EnableArchColumns(Me.col) = False
                ' Maps the column number to its visible position: each disabled column from 1 up
                ' to col, including the one just disabled, lowers col by one. The bound is read
                ' once at loop entry, so the decrements don't shorten the loop. E.g. col 3 with
                ' columns 2 and 3 disabled ends at col 1, and RemoveAt(2) drops the third ListView
                ' column.
                For i As Integer = 1 To Me.col Step 1
                    If form.EnableArchColumns(i) = False Then
                        Me.col -= 1
                    End If
                Next
                form.ArchiveFilesList.Columns.RemoveAt(Me.col + 1)
            End If
        End Sub

    End Class

    Public Class FullRowCmd
        Inherits Command

        Private fRowSel As Boolean
        ' default constructor
        Public Sub New(ByVal fullRowSelect As Boolean)
            fRowSel = fullRowSelect
        End Sub

        Public Overrides Sub execute(ByVal form As frmMain)
            form.ArchiveFilesList.FullRowSelect = fRowSel
        End Sub

    End Class

    Public Class ShowGridCmd
        Inherits Command

        Private showGr As Boolean
        ' default constructor
        Public Sub New(ByVal showGrid As Boolean)
            showGr = showGrid
        End Sub

        Public Overrides Sub execute(ByVal form As frmMain)
            form.ArchiveFilesList.GridLines = showGr
        End Sub

    End Class

    Public Class ListStyleCmd
        Inherits Command

        Private listStyle As Font
        ' default constructor
        Public Sub New(ByVal style As Font)
            listStyle = style
        End Sub

        Public Overrides Sub execute(ByVal form As frmMain)
            form.ArchiveFilesList.Font = listStyle
        End Sub

    End Class

    Public Class ListViewCmd
        Inherits Command

        Private viewStyle As System.Windows.Forms.View
        ' default constructor
        Public Sub New(ByVal listView As View)
            viewStyle = listView
        End Sub

        Public Overrides Sub execute(ByVal form As frmMain)
            form.MenuViewDetails.Checked = False
            form.MenuViewList.Checked = False
            form.MenuViewSmallIcons.Checked = False
            form.MenuViewLargeIcons.Checked = False

            Select Case viewStyle
                Case View.Details
                    form.MenuViewDetails.Checked = True
                Case View.List
                    form.MenuViewList.Checked = True
                Case View.SmallIcon
                    form.MenuViewSmallIcons.Checked = True
                Case View.LargeIcon
                    form.MenuViewLargeIcons.Checked = True
            End Select

            ' The control receives a swapped view: List selects SmallIcon and SmallIcon selects
            ' List, while the menu check marks above follow the requested value.
            form.ArchiveFilesList.View = viewStyle
            Select Case viewStyle
                Case View.List
                    form.ArchiveFilesList.View = View.SmallIcon
                Case View.SmallIcon
                    form.ArchiveFilesList.View = View.List
            End Select

        End Sub


        ''' <summary>
        ''' Writes a code for the requested (not the swapped) view under section BrowsingView, key
        ''' View: 1 LargeIcon, 2 SmallIcon, 3 List, 4 Details.
        ''' </summary>
        Public Sub saveChanges()
            Dim inif As IniFile
            Dim s As String = ""
            Select Case viewStyle
                Case View.LargeIcon
                    s = "1"
                Case View.SmallIcon
                    s = "2"
                Case View.List
                    s = "3"
                Case View.Details
                    s = "4"

            End Select

            inif = New IniFile(iniFilePath, True)

            inif.ChangeValue("BrowsingView", "View", s)

            inif.Save(iniFilePath)

        End Sub



        Public Sub Dispose()
            Finalize()
        End Sub

    End Class

    Public Class ToolBarPosCmd
        Inherits Command

        Private position As Integer

        Public Sub New(ByVal pos As Integer)
            Me.position = pos
        End Sub

        ''' <summary>
        ''' Any position shows the toolbar and checks its menu item; only 1 to 4 change the layout,
        ''' docking top, bottom, left or right with fixed pixel offsets for the info panel and the
        ''' list.
        ''' </summary>
        Public Overrides Sub execute(ByVal form As frmMain)
            form.MainToolbar.Show()
            form.MenuViewToolBar.Checked = True
            Select Case Me.position
                Case 1
                    form.MainToolbar.Wrappable = False
                    form.MainToolbar.Dock = DockStyle.Top
                    form.FileInfoPanel.Location = New System.Drawing.Point(0, 74)
                    ' The list fills from y 96 down to the status bar, e.g. a status bar at y 400
                    ' gives a height of 304.
                    form.ArchiveFilesList.Height = form.StatusBar.Location.Y - 96
                    form.ArchiveFilesList.Location = New System.Drawing.Point(0, 96)
                    form.ArchiveFilesList.Width = form.Width - 8
                Case 2
                    form.MainToolbar.Wrappable = False
                    form.MainToolbar.Dock = DockStyle.Bottom
                    form.FileInfoPanel.Location = New System.Drawing.Point(0, 0)
                    form.ArchiveFilesList.Height = form.StatusBar.Location.Y - 96
                    form.ArchiveFilesList.Location = New System.Drawing.Point(0, 22)
                    form.ArchiveFilesList.Width = form.Width - 8
                Case 3
                    form.MainToolbar.Wrappable = True
                    form.MainToolbar.Dock = DockStyle.Left
                    form.FileInfoPanel.Location = New System.Drawing.Point(72, 0)
                    form.ArchiveFilesList.Location = New System.Drawing.Point(72, 22)
                    form.ArchiveFilesList.Height = form.StatusBar.Location.Y - 22
                    ' A left toolbar takes 72 pixels, so the list starts at x 72 and is 80
                    ' narrower than the form.
                    form.ArchiveFilesList.Width = form.Width - 80
                Case 4
                    form.MainToolbar.Wrappable = True
                    form.MainToolbar.Dock = DockStyle.Right
                    form.FileInfoPanel.Location = New System.Drawing.Point(0, 0)
                    form.ArchiveFilesList.Location = New System.Drawing.Point(0, 22)
                    form.ArchiveFilesList.Height = form.StatusBar.Location.Y - 22
                    ' Width comes from the toolbar's x position, read after Dock was set to Right,
                    ' leaving a 2-pixel gap.
                    form.ArchiveFilesList.Width = form.MainToolbar.Location.X - 2
            End Select


        End Sub

        Public Sub saveChanges()
            Dim inif As IniFile
            inif = New IniFile(iniFilePath, True)

            ' Persists the raw position number under section TAlignment, key Toolbar.
            inif.ChangeValue("TAlignment", "Toolbar", Me.position.ToString)

            inif.Save(iniFilePath)

        End Sub

    End Class

    Public Class ToolBarStateCmd
        Inherits Command

        Private sTxt As Boolean
        Private sTips As Boolean

        ' default constructor
        Public Sub New(ByVal showToolTips As Boolean, ByVal showText As Boolean)
            ' Arguments come tooltips first, text second.
            sTxt = showText
            sTips = showToolTips
        End Sub

        Public Overrides Sub execute(ByVal form As frmMain)
            form.MainToolbar.ShowToolTips = sTips
        End Sub

    End Class

    Public Class ViewStyleCmd
        Inherits Command

        Private explore As Boolean

        Public Sub New(ByVal setExploreStyle As Boolean)
            explore = setExploreStyle
        End Sub

        ''' <summary>
        ''' Besides raising updateArchiveList on the form, writes ShowFolders, a value outside the
        ''' form rather than a frmMain member.
        ''' </summary>
        Public Overrides Sub execute(ByVal form As frmMain)
            form.updateArchiveList = True
            ShowFolders = explore
        End Sub

    End Class


End Module
