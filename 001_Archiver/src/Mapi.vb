' Sends mail through the Simple MAPI functions in MAPI32.DLL. A caller logs on once, then collects
' a sender, recipients and attachment paths in managed lists. Send copies these into unmanaged
' memory blocks laid out as the native MAPI structures, calls MAPISendMail, then frees the blocks
' and clears the lists so each message starts empty. The session handle, window handle and last
' return code persist across sends, and Err turns that code into text; Logoff closes the session.
Imports System
Imports System.Collections.Generic

Imports System.Runtime.InteropServices
Imports System.IO
Public Class Mapi
    '
    ' This class is a simple wrapper around the API MapiSendMail,
    ' allowing you reasonably simple access to MAPI email facilities
    '
    '' new session and logon
    Public Function Logon(ByVal hwnd As IntPtr) As Boolean
        ' Tries a silent logon first (flags 0). Only if that fails does it retry with MapiLogonUI,
        ' so MAPI may prompt the user. The window handle is kept for later Send and Logoff calls,
        ' and the session handle is filled through the ByRef argument.
        winhandle = hwnd
        _err = MAPILogon(hwnd, Nothing, Nothing, 0, 0, session)
        If _err <> SUCCESS_SUCCESS Then _
        _err = MAPILogon(hwnd, Nothing, Nothing, MapiLogonUI, 0, session)
        Return (_err = SUCCESS_SUCCESS)
    End Function

    ''' <summary>
    ''' Clears all per-message state. Send calls this after every send, so recipients or files from
    ''' one message never carry into the next. The sender is replaced with a fresh descriptor rather
    ''' than cleared field by field.
    ''' </summary>
    Public Sub Reset()
        origin = New MapiRecipDesc
        recpts.Clear()
        attachs.Clear()

        lastMsg = Nothing
    End Sub


    '' end session 
    Public Sub Logoff()
        ' Does nothing when no session is open. Zeroing the handle afterwards makes a second call
        ' harmless.
        If session <> IntPtr.Zero Then
            _err = MAPILogoff(session, winhandle, 0, 0)
            session = IntPtr.Zero
        End If
    End Sub

    '' send "unattended"
    Public Function Send(ByVal Subject As String, ByVal Text As String, _
        ByVal ShowDialog As Boolean) As Integer
        ' Builds a message from the state gathered by SetSender, AddRecip and Attach. Each Alloc
        ' helper returns an unmanaged pointer and sets the matching count through ByRef, so every
        ' list's pointer and count are written together. The other overload sends the message and
        ' frees the blocks.
        Dim msg As New MapiMessage

        msg.subject = Subject
        msg.noteText = Text

        msg.originator = AllocOrigin()
        msg.recips = AllocRecips(msg.recipCount)
        msg.files = AllocAttachs(msg.fileCount)

        Return Send(msg, ShowDialog)
    End Function

    '' send edited msg
    Public Function Send(ByVal Message As MapiMessage, _
        ByVal ShowDialog As Boolean) As Integer

        ' Sends any prepared message, then frees its unmanaged blocks and resets the gathered
        ' state, whatever MAPISendMail returns. The message is kept in lastMsg because Dealloc
        ' takes no arguments. Dealloc releases originator, recips and files with FreeHGlobal, so a
        ' caller-built message must carry only pointers from Marshal.AllocHGlobal or IntPtr.Zero.
        lastMsg = Message
        ' MAPI_DIALOG (8) asks MAPI to show its compose window; with 0 the message is sent without
        ' one. The code is kept in _err for the Err property and is also returned.
        _err = MAPISendMail(session, winhandle, Message, _
            IIf(ShowDialog, MAPI_DIALOG, 0), 0)

        Dealloc()
        Reset()
        Return _err
    End Function

    '' add recipient
    Public Sub AddRecip(ByVal name As String, _
        ByVal addr As String, _
        ByVal cc As Boolean)

        ' A recipient is TO unless cc is True; BCC is not offered by this method.
        Dim rcp As New MapiRecipDesc
        If cc Then
            rcp.recipClass = MapiCC
        Else
            rcp.recipClass = MapiTO
        End If
        rcp.name = name
        rcp.address = addr
        recpts.Add(rcp)
    End Sub

    '' set sender
    Public Sub SetSender(ByVal Name As String, _
        ByVal Address As String)

        origin.name = Name
        origin.address = Address
    End Sub

    '' add attachment
    Public Sub Attach(ByVal FilePath As String)
        attachs.Add(FilePath)
    End Sub

    '----------------------------------------------------------
    '
    ' implementation ----------------------------------------
    '
#Region "private"

    '
    ' turn fields into a sendable MapiFileDesc structure
    '
    ' Originator
    Private Function AllocOrigin() As IntPtr
        ' The class is forced to MapiORIG here, so the sender is always marked as originator
        ' whatever was set on it before.
        origin.recipClass = MapiORIG
        Dim sz As Integer = Marshal.SizeOf(GetType(MapiRecipDesc))
        AllocOrigin = Marshal.AllocHGlobal(sz)
        ' fDeleteOld is False because the block is newly allocated and holds no earlier strings to
        ' free.
        Marshal.StructureToPtr(origin, AllocOrigin, False)
    End Function

    ' Recipients
    Private Function AllocRecips(ByRef recipCount As Integer) As IntPtr
        ' The count is zeroed first, so an empty list yields a zero pointer with a matching count
        ' of 0.
        recipCount = 0
        If recpts.Count = 0 Then Return IntPtr.Zero
        Dim t As Type = GetType(MapiRecipDesc)
        Dim sz As Integer = Marshal.SizeOf(t)
        ' Recipients go into one contiguous block, with element i at base + i * sz. With three
        ' recipients, for example, the block is 3 * sz bytes and entries start at offsets 0, sz
        ' and 2 * sz.
        AllocRecips = Marshal.AllocHGlobal(recpts.Count * sz)
        ' Address arithmetic is done on a 64-bit integer and turned back into an IntPtr per
        ' element, which works in both 32- and 64-bit processes.
        Dim p As Long = AllocRecips.ToInt64
        Dim i As Integer
        For i = 0 To recpts.Count - 1
            Dim mrd As MapiRecipDesc = recpts(i)
            Dim ptr As New IntPtr(p)
            Marshal.StructureToPtr(mrd, ptr, False)
            p += sz
        Next
        recipCount = recpts.Count
    End Function

    ' Attachments
    Private Function AllocAttachs(ByRef fileCount As Integer) As IntPtr
        fileCount = 0
        If attachs Is Nothing Then Return IntPtr.Zero
        ' With no attachments, or with more than 100, no file block is built and fileCount stays
        ' 0, so the message goes out without files.
        If (attachs.Count <= 0 OrElse attachs.Count > 100) _
        Then Return IntPtr.Zero
        Dim t As Type = GetType(MapiFileDesc)
        Dim sz As Integer = Marshal.SizeOf(t)
        Dim sa As IntPtr = Marshal.AllocHGlobal(attachs.Count * sz)

        ' One descriptor is reused. StructureToPtr copies its current name and path into each
        ' slot, so later changes to it do not touch slots already written.
        Dim mfd As New MapiFileDesc
        ' A position of -1 tells MAPI not to place the attachment inside the note text.
        mfd.position = -1
        Dim runptr As Long = sa.ToInt64
        Dim i As Integer
        For i = 0 To attachs.Count - 1
            Dim file As String = attachs(i)
            ' MAPI gets the bare file name for display and the full path to read the file from.
            mfd.name = System.IO.Path.GetFileName(file)
            mfd.path = file
            Dim ptr As New IntPtr(runptr)
            Marshal.StructureToPtr(mfd, ptr, False)
            runptr += sz
        Next i

        fileCount = attachs.Count
        Return sa
    End Function

    ' Dealloc
    ' clean up allocated structures
    Private Sub Dealloc()
        ' DestroyStructure frees the unmanaged strings that StructureToPtr created inside each
        ' element, and only then is the block itself freed; skipping it would leak those strings.
        Dim t As Type = GetType(MapiRecipDesc)
        Dim sz As Integer = Marshal.SizeOf(t)
        Dim i As Integer
        If lastMsg.originator <> IntPtr.Zero Then
            Marshal.DestroyStructure(lastMsg.originator, t)
            Marshal.FreeHGlobal(lastMsg.originator)
        End If

        If lastMsg.recips <> IntPtr.Zero Then
            Dim ptr As Long = CType(lastMsg.recips, Long)
            ' Walks the same layout AllocRecips wrote, so recipCount must still equal the number
            ' of elements in the block.
            For i = 0 To lastMsg.recipCount - 1
                Marshal.DestroyStructure(CType(ptr, IntPtr), t)
                ptr = ptr + sz
            Next i
            Marshal.FreeHGlobal(lastMsg.recips)
        End If

        If lastMsg.files <> IntPtr.Zero Then
            ' Type and size are switched because file descriptors differ in layout and size from
            ' recipient descriptors.
            t = GetType(MapiFileDesc)
            sz = Marshal.SizeOf(t)
            Dim ptr As Long = lastMsg.files.ToInt64
            For i = 0 To lastMsg.fileCount - 1
                Marshal.DestroyStructure(CType(ptr, IntPtr), t)
                ptr = ptr + sz
            Next i
            Marshal.FreeHGlobal(lastMsg.files)
        End If
    End Sub


#End Region


    '
    ' private vars
    '
    Private lastMsg As MapiMessage = Nothing

    'MAPI constants for our use
    Private Const MapiLogonUI As Integer = 1
    Private Const MapiPasswordUI As Integer = &H20000
    Private Const MapiNewSession As Integer = 2
    Private Const MapiForceDownload As Integer = 4096
    Private Const MapiExtendedUI As Integer = 32

    ' we manage a single session 
    Private session As IntPtr = IntPtr.Zero
    ''' <summary>
    ''' Window handle from Logon, passed to MAPISendMail and MAPILogoff as the parent for any MAPI
    ''' dialog.
    ''' </summary>
    Private winhandle As IntPtr = IntPtr.Zero

    '
    ' our own consts
    '

    ' these consts are to specify whether the
    ' recipient class is Originator, To, Cc or Bcc 
    Private Const MapiORIG As Integer = 0
    Private Const MapiTO As Integer = 1
    Private Const MapiCC As Integer = 2
    Private Const MapiBCC As Integer = 3

    '
    ' MAPI structures
    '
    <StructLayout(LayoutKind.Sequential)> _
    Public Class MapiMessage
        ''' <summary>
        ''' Field order and types must stay as they are, because the sequential layout has to match
        ''' the native MapiMessage that MAPISendMail reads. No CharSet is given, so strings marshal
        ''' as ANSI pointers.
        ''' </summary>
        Public reserved As Integer
        Public subject As String
        Public noteText As String
        Public messageType As String
        Public dateReceived As String
        Public conversationID As String
        Public flags As Integer
        Public originator As IntPtr
        Public recipCount As Integer
        Public recips As IntPtr
        Public fileCount As Integer
        Public files As IntPtr
    End Class


    '
    ' originator and recpts are MapiRecipDescs,
    ' attach is a MapiFileDesc
    '
    <StructLayout(LayoutKind.Sequential)> _
    Public Class MapiRecipDesc
        ''' <summary>
        ''' The same ordering rule applies here; recipClass holds one of MapiORIG, MapiTO, MapiCC or
        ''' MapiBCC.
        ''' </summary>
        Public reserved As Integer
        Public recipClass As Integer
        Public name As String
        Public address As String
        Public eIDSize As Integer
        Public entryID As IntPtr
    End Class

    ''' <summary>
    ''' Written into the file block by StructureToPtr, so field order must match the native
    ''' MapiFileDesc.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Class MapiFileDesc
        Public reserved As Integer
        Public flags As Integer
        Public position As Integer
        Public path As String
        Public name As String
        Public type As IntPtr
    End Class

    '
    ' prototypes from MAPI32.DLL
    ' MAPI32 API functions used in this class
    '
    Private Declare Function MAPILogon Lib "MAPI32.DLL" Alias "MAPILogon" _
    (ByVal hwnd As IntPtr, <MarshalAs(UnmanagedType.LPStr)> ByVal prf As String, <MarshalAs(UnmanagedType.LPStr)> ByVal pw As String, _
    ByVal flg As Integer, ByVal rsv As Integer, _
    ByRef sess As IntPtr) As Integer

    Private Declare Function MAPILogoff Lib "MAPI32.DLL" Alias "MAPILogoff" _
    (ByVal sess As IntPtr, ByVal hwnd As IntPtr, ByVal flg As Integer, _
    ByVal rsv As Integer) As Integer

    ''' <summary>
    ''' Because MapiMessage is a class, passing it ByVal hands MAPISendMail a pointer to a marshaled
    ''' copy of the message.
    ''' </summary>
    Private Declare Function MAPISendMail Lib "MAPI32.DLL" Alias "MAPISendMail" _
    (ByVal sess As IntPtr, ByVal hwnd As IntPtr, _
    ByVal message As MapiMessage, ByVal flg As Integer, _
    ByVal rsv As Integer) As Integer


    '
    ' variables needing to be maintained across unattended calls
    '
    Private origin As New MapiRecipDesc
    ''' <summary>
    ''' Recipient descriptors wait here until Send marshals them; attachs holds full file paths.
    ''' </summary>
    Private recpts As New List(Of MapiRecipDesc)
    Private attachs As New List(Of String)

    '' Successful MAPI function call
    Public Const SUCCESS_SUCCESS As Integer = 0

    '' User canceled the operation
    Public Const MAPI_E_USER_ABORT As Integer = 1

    ''' <summary>
    ''' Last MAPI return code from Logon, Logoff or Send, read by Err.
    ''' </summary>
    Private _err As Integer = 0

    Private Const MAPI_LOGON_UI As Integer = 1
    Private Const MAPI_NEW_SESSION As Integer = 2
    Private Const MAPI_DIALOG As Integer = 8

    ''' <summary>
    ''' The index equals the MAPI return code, which is also shown in brackets, so entries must stay
    ''' in code order.
    ''' </summary>
    Private ReadOnly errors() As String = {"OK [0]", _
            "User abort [1]", _
            "General MAPI failure [2]", _
            "MAPI login failure [3]", _
            "Disk full [4]", _
            "Insufficient memory [5]", _
            "Access denied [6]", _
             "-unknown- [7]", _
             "Too many sessions [8]", _
             "Too many files were specified [9]", _
             "Too many recipients were specified [10]", _
             "A specified attachment was not found [11]", _
             "Attachment open failure [12]", _
             "Attachment write failure [13]", _
             "Unknown recipient [14]", _
             "Bad recipient type [15]", _
             "No messages [16]", _
             "Invalid message [17]", _
             "Text too large [18]", _
             "Invalid session [19]", _
             "Type not supported [20]", _
             "A recipient was specified ambiguously [21]", _
             "Message in use [22]", _
             "Network failure [23]", _
             "Invalid edit fields [24]", _
             "Invalid recipients [25]", _
             "Not supported [26]"}

    Public ReadOnly Property Err() As String
        Get
            ' Codes up to the last index (26) map to text. For example, 11 gives "A specified
            ' attachment was not found [11]", while 30 falls through to "?unknown? [30]".
            If _err <= errors.GetUpperBound(0) Then _
            Return errors(_err)
            Return "?unknown? [" & _err.ToString & "]"
        End Get
    End Property

End Class
