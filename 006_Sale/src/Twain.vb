' TWAIN wrapper that frmScanMain uses: opens the source manager (twain_32.dll) on a window, lets the user pick and run a scanner, and hands back the pages as DIB handles.
Imports System.Runtime.InteropServices

''' <summary>
''' Runs a TWAIN session tied to one window handle. appid is this program's identity and has a
''' non-zero Id while the source manager is open; srcds names the data source in use. Select and
''' Acquire call Init when the manager is closed, and Finish closes the source and the manager.
''' </summary>
Friend Class Twain
    ''' <summary>
    ''' Protocol codes passed to DSM_Entry as data group, data type and message, plus the return
    ''' codes the class tests.
    ''' </summary>
    Private Const DG_CONTROL As Integer = 1, DG_IMAGE As Integer = 2
    Private Const DAT_EVENT As Short = 2, DAT_IDENTITY As Short = 3, DAT_PARENT As Short = 4, DAT_PENDINGXFERS As Short = 5, DAT_USERINTERFACE As Short = 9, DAT_IMAGENATIVEXFER As Short = &H104S
    Private Const MSG_GETDEFAULT As Short = 3, MSG_RESET As Short = 7, MSG_XFERREADY As Short = &H101S, MSG_CLOSEDSREQ As Short = &H102S, MSG_CLOSEDSOK As Short = &H103S, MSG_DEVICEEVENT As Short = &H104S
    Private Const MSG_OPENDSM As Short = &H301S, MSG_CLOSEDSM As Short = &H302S, MSG_OPENDS As Short = &H401S, MSG_CLOSEDS As Short = &H402S, MSG_USERSELECT As Short = &H403S
    Private Const MSG_DISABLEDS As Short = &H501S, MSG_ENABLEDS As Short = &H502S, MSG_PROCESSEVENT As Short = &H601S, MSG_ENDXFER As Short = &H701S
    Private Const TWRC_SUCCESS As Short = 0, TWRC_NOTDSEVENT As Short = 5, TWRC_XFERDONE As Short = 6

    ''' <summary>
    ''' Sequential layout, 2-byte packing and fixed 34-character ANSI strings let the manager read
    ''' this identity in place. [In, Out] on the declarations copies its changes, such as Id, back.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=2, CharSet:=CharSet.Ansi)> Private Class TwIdentity
        Public Id As Integer
        Public MajorNum As Short, MinorNum As Short, Language As Short, Country As Short
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)> Public Info As String
        Public ProtocolMajor As Short, ProtocolMinor As Short, SupportedGroups As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)> Public Manufacturer As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)> Public ProductFamily As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)> Public ProductName As String
    End Class
    <StructLayout(LayoutKind.Sequential, Pack:=2)> Private Class TwUserInterface
        Public ShowUI As Short, ModalUI As Short, ParentHand As IntPtr
    End Class
    <StructLayout(LayoutKind.Sequential, Pack:=2)> Private Class TwPendingXfers
        Public Count As Short, EOJ As Integer
    End Class
    ''' <summary>
    ''' Laid out like the Win32 MSG structure, so a pinned copy can be handed to the source as an
    ''' event.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=4)> Private Structure WinMsg
        Public hwnd As IntPtr, message As Integer, wParam As IntPtr, lParam As IntPtr, time As Integer, x As Integer, y As Integer
    End Structure

    ''' <summary>
    ''' Six typed aliases of the one DSM_Entry export, differing in the type of their last
    ''' arguments.
    ''' </summary>
    Private Declare Ansi Function DSMparent Lib "twain_32.dll" Alias "DSM_Entry" (<[In], Out> ByVal origin As TwIdentity, ByVal zeroptr As IntPtr, ByVal dg As Integer, ByVal dat As Short, ByVal msg As Short, ByRef refptr As IntPtr) As Short
    Private Declare Ansi Function DSMident Lib "twain_32.dll" Alias "DSM_Entry" (<[In], Out> ByVal origin As TwIdentity, ByVal zeroptr As IntPtr, ByVal dg As Integer, ByVal dat As Short, ByVal msg As Short, <[In], Out> ByVal idds As TwIdentity) As Short
    Private Declare Ansi Function DSuserif Lib "twain_32.dll" Alias "DSM_Entry" (<[In], Out> ByVal origin As TwIdentity, <[In], Out> ByVal dest As TwIdentity, ByVal dg As Integer, ByVal dat As Short, ByVal msg As Short, ByVal guif As TwUserInterface) As Short
    Private Declare Ansi Function DSevent Lib "twain_32.dll" Alias "DSM_Entry" (<[In], Out> ByVal origin As TwIdentity, <[In], Out> ByVal dest As TwIdentity, ByVal dg As Integer, ByVal dat As Short, ByVal msg As Short, ByRef evt As TwEvent) As Short
    Private Declare Ansi Function DSpxfer Lib "twain_32.dll" Alias "DSM_Entry" (<[In], Out> ByVal origin As TwIdentity, <[In], Out> ByVal dest As TwIdentity, ByVal dg As Integer, ByVal dat As Short, ByVal msg As Short, <[In], Out> ByVal pxfr As TwPendingXfers) As Short
    Private Declare Ansi Function DSixfer Lib "twain_32.dll" Alias "DSM_Entry" (<[In], Out> ByVal origin As TwIdentity, <[In], Out> ByVal dest As TwIdentity, ByVal dg As Integer, ByVal dat As Short, ByVal msg As Short, ByRef hbitmap As IntPtr) As Short

    ''' <summary>
    ''' SupportedGroups is DG_IMAGE Or DG_CONTROL, which is 3.
    ''' </summary>
    Private appid As New TwIdentity With {.MajorNum = 1, .Language = 13, .Country = 1, .Info = "", .ProtocolMajor = 1, .ProtocolMinor = 9, .SupportedGroups = DG_IMAGE Or DG_CONTROL, .Manufacturer = "", .ProductFamily = "", .ProductName = Application.ProductName}
    Private srcds As New TwIdentity
    Private hwnd As IntPtr

    Public Sub Init(ByVal hwndp As IntPtr)
        ' Finish runs first, so a repeated Init closes the earlier session before opening a new
        ' one.
        Finish()
        hwnd = hwndp
        Dim rc As Short = 1
        Try
            rc = DSMparent(appid, IntPtr.Zero, DG_CONTROL, DAT_PARENT, MSG_OPENDSM, hwnd)
        Catch ex As DllNotFoundException ' no source manager on this machine: like a failed open, no scanner
        End Try
        ' rc starts at 1, so a missing DLL counts as a failed open. After opening, the default
        ' source is read into srcds; if that fails, the manager is closed again.
        If rc = TWRC_SUCCESS Then
            If DSMident(appid, IntPtr.Zero, DG_CONTROL, DAT_IDENTITY, MSG_GETDEFAULT, srcds) <> TWRC_SUCCESS Then DSMparent(appid, IntPtr.Zero, DG_CONTROL, DAT_PARENT, MSG_CLOSEDSM, hwnd)
        End If
    End Sub

    ''' <summary>
    ''' Shows the manager's source-selection dialog and stores the choice in srcds, reopening the
    ''' manager first if it is closed. If it still cannot open, nothing happens.
    ''' </summary>
    Public Sub [Select]()
        CloseSrc()
        If appid.Id = 0 Then Init(hwnd)
        If appid.Id = 0 Then Exit Sub
        DSMident(appid, IntPtr.Zero, DG_CONTROL, DAT_IDENTITY, MSG_USERSELECT, srcds)
    End Sub

    ''' <summary>
    ''' Opens the chosen source and enables it with its own modal UI parented to hwnd; a source that
    ''' fails to enable is closed again. No images are fetched here; they come later through
    ''' TransferPictures.
    ''' </summary>
    Public Sub Acquire()
        CloseSrc()
        If appid.Id = 0 Then Init(hwnd)
        If appid.Id = 0 Then Exit Sub
        If DSMident(appid, IntPtr.Zero, DG_CONTROL, DAT_IDENTITY, MSG_OPENDS, srcds) <> TWRC_SUCCESS Then Exit Sub
        If DSuserif(appid, srcds, DG_CONTROL, DAT_USERINTERFACE, MSG_ENABLEDS, New TwUserInterface With {.ShowUI = 1, .ModalUI = 1, .ParentHand = hwnd}) <> TWRC_SUCCESS Then CloseSrc()
    End Sub

    ''' <summary>
    ''' Pulls each pending image as a native handle. After each image, MSG_ENDXFER updates
    ''' pxfr.Count, and the loop stops when it reaches 0. A failed transfer closes the source and
    ''' returns the handles collected so far. With no source the list is empty.
    ''' </summary>
    Public Function TransferPictures() As ArrayList
        Dim pics As New ArrayList
        If srcds.Id = 0 Then Return pics
        Dim pxfr As New TwPendingXfers
        Do
            Dim hbitmap As IntPtr = IntPtr.Zero
            If DSixfer(appid, srcds, DG_IMAGE, DAT_IMAGENATIVEXFER, 1, hbitmap) <> TWRC_XFERDONE Then
                CloseSrc()
                Return pics
            End If
            pics.Add(hbitmap)
            If DSpxfer(appid, srcds, DG_CONTROL, DAT_PENDINGXFERS, MSG_ENDXFER, pxfr) <> TWRC_SUCCESS Then Exit Do
        Loop While pxfr.Count <> 0
        DSpxfer(appid, srcds, DG_CONTROL, DAT_PENDINGXFERS, MSG_RESET, pxfr)
        Return pics
    End Function

    ''' <summary>
    ''' Lets the source inspect a window message. The message is copied into a WinMsg and pinned so
    ''' its address stays fixed during the call. Not means the message was not a source event, and
    ''' source events other than the four mapped ones return Null.
    ''' </summary>
    Public Function PassMessage(ByRef m As System.Windows.Forms.Message) As TwainCommand
        If srcds.Id = 0 Then Return TwainCommand.Not
        Dim wm As New WinMsg With {.hwnd = m.HWnd, .message = m.Msg, .wParam = m.WParam, .lParam = m.LParam}
        Dim h As GCHandle = GCHandle.Alloc(wm, GCHandleType.Pinned)
        Try
            Dim evt As New TwEvent With {.EventPtr = h.AddrOfPinnedObject()}
            If DSevent(appid, srcds, DG_CONTROL, DAT_EVENT, MSG_PROCESSEVENT, evt) = TWRC_NOTDSEVENT Then Return TwainCommand.Not
            Select Case evt.Message
                Case MSG_XFERREADY : Return TwainCommand.TransferReady
                Case MSG_CLOSEDSREQ : Return TwainCommand.CloseRequest
                Case MSG_CLOSEDSOK : Return TwainCommand.CloseOk
                Case MSG_DEVICEEVENT : Return TwainCommand.DeviceEvent
            End Select
            Return TwainCommand.Null
        Finally
            ' The pin is freed on every exit path, including the early returns.
            h.Free()
        End Try
    End Function

    ''' <summary>
    ''' Disables the source's UI and then closes the source. It does nothing when srcds has a zero
    ''' Id.
    ''' </summary>
    Public Sub CloseSrc()
        If srcds.Id = 0 Then Exit Sub
        DSuserif(appid, srcds, DG_CONTROL, DAT_USERINTERFACE, MSG_DISABLEDS, New TwUserInterface)
        DSMident(appid, IntPtr.Zero, DG_CONTROL, DAT_IDENTITY, MSG_CLOSEDS, srcds)
    End Sub

    Public Sub Finish()
        CloseSrc()
        If appid.Id <> 0 Then DSMparent(appid, IntPtr.Zero, DG_CONTROL, DAT_PARENT, MSG_CLOSEDSM, hwnd)
        ' A zero Id marks the manager as closed, so Select and Acquire call Init again.
        appid.Id = 0
    End Sub
End Class
