Imports System.Runtime.InteropServices

''' <summary>
''' The ImageList drag-image calls of comctl32, which draw a dragged item's image under the
''' cursor while a drag is in progress.
''' </summary>
Public Class NativeMethods

    <DllImport("comctl32.dll")>
    Private Shared Sub InitCommonControls()
    End Sub

    ''' <summary>
    ''' Loads the common controls once, before the first drag image is used.
    ''' </summary>
    Public Shared Sub Init()
        InitCommonControls()
    End Sub

    <DllImport("comctl32.dll")>
    Public Shared Function ImageList_BeginDrag(ByVal himlTrack As IntPtr, ByVal iTrack As Integer, ByVal dxHotspot As Integer, ByVal dyHotspot As Integer) As Boolean
    End Function

    <DllImport("comctl32.dll")>
    Public Shared Function ImageList_DragEnter(ByVal hwndLock As IntPtr, ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function

    <DllImport("comctl32.dll")>
    Public Shared Function ImageList_DragLeave(ByVal hwndLock As IntPtr) As Boolean
    End Function

    <DllImport("comctl32.dll")>
    Public Shared Function ImageList_DragMove(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function

    <DllImport("comctl32.dll")>
    Public Shared Function ImageList_DragShowNolock(ByVal fShow As Boolean) As Boolean
    End Function

    <DllImport("comctl32.dll")>
    Public Shared Sub ImageList_EndDrag()
    End Sub
End Class
