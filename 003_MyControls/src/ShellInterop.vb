Imports System.Runtime.InteropServices

' The shell's COM interfaces and structures used by ShellAPI and ShellContextMenu. Methods are
' declared in vtable order, so slots that this code never calls are declared too.

<ComImport(), Guid("000214E6-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
Public Interface IShellFolder
    ''' <summary>
    ''' PreserveSig makes each method return the raw HRESULT as an Integer instead of throwing, so
    ''' callers must test it themselves (zero is success, negative is failure). ppidl receives a
    ''' PIDL allocated by the shell, which the caller frees with CoTaskMemFree.
    ''' </summary>
    <PreserveSig()> Function ParseDisplayName(ByVal hwnd As IntPtr, ByVal pbc As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> ByVal pszDisplayName As String, ByRef pchEaten As Integer, ByRef ppidl As IntPtr, ByRef pdwAttributes As Integer) As Integer
    ''' <summary>
    ''' ppenumIDList comes back as a raw IEnumIDList pointer. The interface is not declared here, so
    ''' it must be read through the pointer and released.
    ''' </summary>
    <PreserveSig()> Function EnumObjects(ByVal hwnd As IntPtr, ByVal grfFlags As Integer, ByRef ppenumIDList As IntPtr) As Integer
    ''' <summary>
    ''' riid names the interface wanted. ppv receives a pointer to it with a reference the caller
    ''' must release, for example with Marshal.Release after GetObjectForIUnknown.
    ''' </summary>
    <PreserveSig()> Function BindToObject(ByVal pidl As IntPtr, ByVal pbc As IntPtr, ByRef riid As Guid, ByRef ppv As IntPtr) As Integer
    <PreserveSig()> Function BindToStorage(ByVal pidl As IntPtr, ByVal pbc As IntPtr, ByRef riid As Guid, ByRef ppv As IntPtr) As Integer
    <PreserveSig()> Function CompareIDs(ByVal lParam As IntPtr, ByVal pidl1 As IntPtr, ByVal pidl2 As IntPtr) As Integer
    <PreserveSig()> Function CreateViewObject(ByVal hwndOwner As IntPtr, ByRef riid As Guid, ByRef ppv As IntPtr) As Integer
    ''' <summary>
    ''' apidl is passed ByRef, so the shell receives the address of one IntPtr. With cidl 1 that
    ''' address is a one-element PIDL array. rgfInOut goes in with the attribute bits asked for and
    ''' comes back with only those the items hold.
    ''' </summary>
    <PreserveSig()> Function GetAttributesOf(ByVal cidl As Integer, ByRef apidl As IntPtr, ByRef rgfInOut As Integer) As Integer
    ''' <summary>
    ''' Used with the IContextMenu GUID as riid to get the menu handler for the PIDLs in apidl,
    ''' whose count is cidl.
    ''' </summary>
    <PreserveSig()> Function GetUIObjectOf(ByVal hwndOwner As IntPtr, ByVal cidl As Integer, ByRef apidl As IntPtr, ByRef riid As Guid, ByVal rgfReserved As Integer, ByRef ppv As IntPtr) As Integer
    ''' <summary>
    ''' pName points to a STRRET buffer the caller allocates. It is left as an IntPtr rather than
    ''' declared as a structure.
    ''' </summary>
    <PreserveSig()> Function GetDisplayNameOf(ByVal pidl As IntPtr, ByVal uFlags As Integer, ByVal pName As IntPtr) As Integer
    <PreserveSig()> Function SetNameOf(ByVal hwnd As IntPtr, ByVal pidl As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> ByVal pszName As String, ByVal uFlags As Integer, ByRef ppidlOut As IntPtr) As Integer
End Interface

<ComImport(), Guid("000214e4-0000-0000-c000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
Public Interface IContextMenu
    <PreserveSig()> Function QueryContextMenu(ByVal hmenu As IntPtr, ByVal iMenu As Integer, ByVal idCmdFirst As Integer, ByVal idCmdLast As Integer, ByVal uFlags As Integer) As Integer
    <PreserveSig()> Function InvokeCommand(ByRef pici As CMINVOKECOMMANDINFOEX) As Integer
    <PreserveSig()> Function GetCommandString(ByVal idCmd As IntPtr, ByVal uType As Integer, ByVal pReserved As IntPtr, ByVal pszName As IntPtr, ByVal cchMax As Integer) As Integer
End Interface

''' <summary>
''' COM interfaces declared with ComImport do not inherit a base interface's vtable. IContextMenu's
''' three methods are therefore repeated first, in the same order, before the new slot.
''' </summary>
<ComImport(), Guid("000214f4-0000-0000-c000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
Public Interface IContextMenu2
    <PreserveSig()> Function QueryContextMenu(ByVal hmenu As IntPtr, ByVal iMenu As Integer, ByVal idCmdFirst As Integer, ByVal idCmdLast As Integer, ByVal uFlags As Integer) As Integer
    <PreserveSig()> Function InvokeCommand(ByRef pici As CMINVOKECOMMANDINFOEX) As Integer
    <PreserveSig()> Function GetCommandString(ByVal idCmd As IntPtr, ByVal uType As Integer, ByVal pReserved As IntPtr, ByVal pszName As IntPtr, ByVal cchMax As Integer) As Integer
    ''' <summary>
    ''' Passes the menu messages in WM to the handler so it can draw and fill its own items, such as
    ''' submenus built on demand.
    ''' </summary>
    <PreserveSig()> Function HandleMenuMsg(ByVal uMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
End Interface

''' <summary>
''' Repeats all of IContextMenu2's slots for the same vtable reason, then adds HandleMenuMsg2.
''' </summary>
<ComImport(), Guid("bcfce0a0-ec17-11d0-8d10-00a0c90f2719"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
Public Interface IContextMenu3
    <PreserveSig()> Function QueryContextMenu(ByVal hmenu As IntPtr, ByVal iMenu As Integer, ByVal idCmdFirst As Integer, ByVal idCmdLast As Integer, ByVal uFlags As Integer) As Integer
    <PreserveSig()> Function InvokeCommand(ByRef pici As CMINVOKECOMMANDINFOEX) As Integer
    <PreserveSig()> Function GetCommandString(ByVal idCmd As IntPtr, ByVal uType As Integer, ByVal pReserved As IntPtr, ByVal pszName As IntPtr, ByVal cchMax As Integer) As Integer
    <PreserveSig()> Function HandleMenuMsg(ByVal uMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
    ''' <summary>
    ''' plResult carries the message's return value back. Only this variant can answer WM.MENUCHAR,
    ''' which needs one.
    ''' </summary>
    <PreserveSig()> Function HandleMenuMsg2(ByVal uMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByRef plResult As IntPtr) As Integer
End Interface

''' <summary>
''' fMask bits of CMINVOKECOMMANDINFOEX.
''' </summary>
<Flags()>
Public Enum CMIC As Integer
    ''' <summary>
    ''' Tells the handler the W fields (lpVerbW, lpParametersW, lpDirectoryW, lpTitleW) are filled
    ''' and should be used.
    ''' </summary>
    UNICODE = &H4000
    ''' <summary>
    ''' Tells the handler ptInvoke holds a valid point.
    ''' </summary>
    PTINVOKE = &H20000000
End Enum

''' <summary>
''' Menu messages that the shell's context menu draws and answers itself.
''' </summary>
Public Enum WM As Integer
    ''' <summary>
    ''' The values are the Win32 message numbers, so they compare directly with Message.Msg in a
    ''' window procedure.
    ''' </summary>
    DRAWITEM = &H2B
    MEASUREITEM = &H2C
    INITMENUPOPUP = &H117
    MENUCHAR = &H120
End Enum

''' <summary>
''' Field order follows the Win32 layout, because the structure is marshaled by position.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
Public Structure CMINVOKECOMMANDINFOEX
    ''' <summary>
    ''' Must be set to Marshal.SizeOf of this structure. This is how the handler tells the EX layout
    ''' from the shorter one.
    ''' </summary>
    Public cbSize As Integer
    Public fMask As CMIC
    Public hwnd As IntPtr
    ''' <summary>
    ''' An IntPtr so it can hold either a pointer to an ANSI verb string or a command offset in its
    ''' low word.
    ''' </summary>
    Public lpVerb As IntPtr
    <MarshalAs(UnmanagedType.LPStr)> Public lpParameters As String
    <MarshalAs(UnmanagedType.LPStr)> Public lpDirectory As String
    Public nShow As Integer
    Public dwHotKey As Integer
    Public hIcon As IntPtr
    <MarshalAs(UnmanagedType.LPStr)> Public lpTitle As String
    ''' <summary>
    ''' Same two uses as lpVerb, read only when fMask includes CMIC.UNICODE.
    ''' </summary>
    Public lpVerbW As IntPtr
    <MarshalAs(UnmanagedType.LPWStr)> Public lpParametersW As String
    <MarshalAs(UnmanagedType.LPWStr)> Public lpDirectoryW As String
    <MarshalAs(UnmanagedType.LPWStr)> Public lpTitleW As String
    ''' <summary>
    ''' System.Drawing.Point is two Int32 fields, matching the Win32 POINT layout. Screen
    ''' coordinates, read only with CMIC.PTINVOKE.
    ''' </summary>
    Public ptInvoke As Point
End Structure
