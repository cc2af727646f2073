' Declares the Windows shell and menu interop that a shell context menu needs: native imports,
' interface IDs, menu flag enums and the menu item structure. GetIContextMenu turns a file path
' into an item ID list, binds to the item's parent folder and asks that folder for the item's
' IContextMenu. QueryInterface then gets further COM interfaces, such as IContextMenu2 or
' IContextMenu3, from an object already held.
Imports System
Imports System.Runtime.InteropServices
Imports System.Text


Public Module ShellAPI


    ''' <summary>
    ''' Returns Nothing rather than throwing when _T has no GuidAttribute or the object does not
    ''' support that interface. The IID is taken from the attribute.
    ''' </summary>
    Public Function QueryInterface(Of _T)(ByVal obj As Object) As _T

        Dim pUnk As IntPtr = Marshal.GetIUnknownForObject(obj)
        Dim t As Type = GetType(_T)
        Dim attribs As Object() = t.GetCustomAttributes(GetType(GuidAttribute), True)
        If attribs.Length = 0 Then
            Marshal.Release(pUnk)
            Return Nothing
        End If
        Dim strGuid As String = CType(attribs(0), GuidAttribute).Value
        Dim RIID As Guid = New Guid(strGuid)
        Dim hr As Integer
        Dim pObj As IntPtr
        hr = Marshal.QueryInterface(pUnk, RIID, pObj)
        ' The pointer from GetIUnknownForObject carries its own reference, released here whether
        ' or not the query succeeded.
        Marshal.Release(pUnk)
        If hr = 0 Then 'succeeded
            Dim result As _T = CType(Marshal.GetTypedObjectForIUnknown(pObj, t), _T)
            ' The typed wrapper holds its own reference to the COM object, so the extra reference
            ' that QueryInterface put on pObj is dropped.
            Marshal.Release(pObj)
            Return result
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns Nothing when the path cannot be parsed or its parent folder cannot be bound. The
    ''' caller releases the returned wrapper.
    ''' </summary>
    Public Function GetIContextMenu(ByVal filename As String) As IContextMenu
        Dim idl As IntPtr = IntPtr.Zero
        If SHParseDisplayName(filename, Nothing, idl, 0, Nothing) = 0 Then
            Dim ppv As IntPtr = IntPtr.Zero
            Dim lastid As IntPtr = IntPtr.Zero
            ' SHBindToParent returns the parent IShellFolder and lastid, the item's ID relative to
            ' that folder. Because lastid points inside idl, idl must stay allocated until
            ' GetUIObjectOf has used it.
            If SHBindToParent(idl, IID_IShellFolder, ppv, lastid) = 0 Then
                Dim ishFolder As IShellFolder = CType(Marshal.GetTypedObjectForIUnknown(ppv, GetType(IShellFolder)), IShellFolder)
                Dim icmptr As IntPtr = IntPtr.Zero
                ' A count of 1 asks for the UI object of this single item, so the menu holds only
                ' that file's commands.
                ishFolder.GetUIObjectOf(IntPtr.Zero, 1, lastid, IID_IContextMenu, 0, icmptr)
                ' The shell allocated idl with the COM task allocator, hence FreeCoTaskMem; ppv
                ' and icmptr are raw references, released once wrapped.
                Marshal.FreeCoTaskMem(idl)
                Marshal.Release(ppv)
                Dim icm As IContextMenu = CType(Marshal.GetTypedObjectForIUnknown(icmptr, GetType(IContextMenu)), IContextMenu)
                Marshal.Release(icmptr)
                Return icm
            End If
            Marshal.FreeCoTaskMem(idl)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' With TPM.RETURNCMD the call returns the chosen command ID instead of posting a message, and
    ''' 0 when the menu is dismissed.
    ''' </summary>
    <DllImport("User32.Dll")>
    Public Function TrackPopupMenuEx(hmenu As IntPtr, fuFlags As TPM, x As Integer, y As Integer, hwnd As IntPtr, lptpm As Integer) As Integer
    End Function

    Public IID_IContextMenu As Guid = New Guid("000214e4-0000-0000-c000-000000000046")
    Public IID_IContextMenu2 As Guid = New Guid("000214f4-0000-0000-c000-000000000046")
    Public IID_IContextMenu3 As Guid = New Guid("bcfce0a0-ec17-11d0-8d10-00a0c90f2719")

    ''' <summary>
    ''' Folder identifiers accepted as the nFolder argument of SHGetFolderPath.
    ''' </summary>
    Public Enum SpecialFolderType
        AdministrativeTools = &H30
        CommonAdministrativeTools = &H2F
        ApplicationData = &H1A
        CommonAppData = &H23
        CommonDocuments = &H2E
        Cookies = &H21
        CreateFlag = &H8000
        History = &H22
        InternetCache = &H20
        LocalApplicationData = &H1C
        MyPictures = &H27
        Personal = 5
        ProgramFiles = &H26
        CommonProgramFiles = &H2B
        System = &H25
        Windows = &H24
        Fonts = &H14
    End Enum

    <FlagsAttribute>
    Public Enum MFT
        GRAYED = &H3
        DISABLED = &H3
        CHECKED = &H8
        SEPARATOR = &H800
        RADIOCHECK = &H200
        BITMAP = &H4
        OWNERDRAW = &H100
        MENUBARBREAK = &H20
        MENUBREAK = &H40
        RIGHTORDER = &H2000
        BYCOMMAND = &H0
        BYPOSITION = &H400
        POPUP = &H10
    End Enum

    <FlagsAttribute>
    Public Enum MFS
        GRAYED = &H3
        DISABLED = &H3
        CHECKED = &H8
        HILITE = &H80
        ENABLED = &H0
        UNCHECKED = &H0
        UNHILITE = &H0
        [DEFAULT] = &H1000
    End Enum

    <FlagsAttribute>
    Public Enum MIIM
        BITMAP = &H80
        CHECKMARKS = &H8
        DATA = &H20
        FTYPE = &H100
        ID = &H2
        STATE = &H1
        [STRING] = &H40
        SUBMENU = &H4
        [TYPE] = &H10
    End Enum
    <FlagsAttribute>
    Public Enum TPM
        LEFTALIGN = 0
        CENTERALIGN = 4
        RIGHTALIGN = 8
        TOPALIGN = 0
        VCENTERALIGN = 16
        BOTTOMALIGN = 32
        HORIZONTAL = 0
        VERTICAL = 64
        RETURNCMD = 256
    End Enum

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure MENUITEMINFO
        Public cbSize As Integer
        Public fMask As MIIM
        Public fType As MFT
        Public fState As MFS
        Public wID As Integer
        Public hSubMenu As IntPtr
        Public hbmpChecked As IntPtr
        Public hbmpUnchecked As IntPtr
        Public dwItemData As IntPtr
        <MarshalAs(UnmanagedType.LPTStr)>
        Public dwTypeData As String
        Public cch As Integer
        Public hbmpItem As IntPtr
        Public Sub New(text As String)
            ' Native menu functions check cbSize against the structure's size, so it is computed
            ' from the marshaled layout.
            cbSize = Marshal.SizeOf(Me)
            dwTypeData = text
            ' A Nothing text throws here, so callers must pass a string, even an empty one.
            cch = text.Length
            fMask = 0
            fType = MFT.BYCOMMAND
            fState = MFS.ENABLED
            wID = 0
            hSubMenu = IntPtr.Zero
            hbmpChecked = IntPtr.Zero
            hbmpUnchecked = IntPtr.Zero
            dwItemData = IntPtr.Zero
            hbmpItem = IntPtr.Zero
        End Sub
    End Structure

    Public IID_IShellDetails As Guid = New Guid("{000214EC-0000-0000-C000-000000000046}")
    Public IID_IShellFolder As Guid = New Guid("000214E6-0000-0000-C000-000000000046")

    <DllImport("shell32.dll")>
    Public Function SHGetDesktopFolder(ByRef ppshf As IShellFolder) As Integer
    End Function
    ''' <summary>
    ''' Returns 0 on success; the item ID list it returns is freed by the caller with FreeCoTaskMem.
    ''' </summary>
    <DllImport("shell32.dll")>
    Public Function SHParseDisplayName(<MarshalAs(UnmanagedType.LPWStr)> name As String, bindingContext As IntPtr, <Out()> ByRef pidl As IntPtr, sfgaoIn As UInteger, <Out()> ByRef sfgaoOut As UInteger) As Integer
    End Function

    <DllImport("shell32.dll")>
    Public Function SHGetFolderPath(hwndOwner As IntPtr, nFolder As Integer, hToken As IntPtr, dwFlags As Integer, pszPath As StringBuilder) As Integer
    End Function
    ''' <summary>
    ''' riid is marshaled as a pointer to the GUID, which is the form the native function reads.
    ''' </summary>
    <DllImport("shell32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Function SHBindToParent(ByVal pidl As IntPtr, <[In](), MarshalAs(UnmanagedType.LPStruct)> ByVal riid As Guid, <Out()> ByRef ppv As IntPtr, ByRef ppidlLast As IntPtr) As Integer
    End Function

End Module


Friend Module IIDs
    Public IID_IShellDetails As Guid = New Guid("{000214EC-0000-0000-C000-000000000046}")
End Module
