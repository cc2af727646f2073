' Shows the Windows shell's own context menu for one file inside a WinForms ContextMenu. The
' constructor fills this menu's native handle with the file's shell commands. ShowMenu tracks the
' menu at a point and runs the chosen command, and WndProc lets the owning form pass menu messages
' through so owner-drawn submenus work. The COM menu is released after the first ShowMenu or on
' Dispose, so each instance shows its commands once.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices

Public Class ShellContextMenu
    Inherits ContextMenu

    Private mIContextMenu As IContextMenu
    Private mParent As Form


    ''' <summary>
    ''' Any exception, or an object without IContextMenu3, leaves the menu without shell items.
    ''' </summary>
    Public Sub New(parent As Form, filename As String)
        Try
            Me.mIContextMenu = GetIContextMenu(filename)
            Me.mParent = parent
            Dim icm3 As IContextMenu3 = QueryInterface(Of IContextMenu3)(mIContextMenu)
            If icm3 IsNot Nothing Then
                ' Command IDs start at 1, so a command ID returned later is passed back
                ' less 1 as the menu offset.
                icm3.QueryContextMenu(Handle, 0, 1, Integer.MaxValue, 256)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ShowMenu(filename As String, pt As Point)
        Try
            Dim effectiveID As Integer = TrackPopupMenuEx(Handle, TPM.RETURNCMD,
                                                      pt.X, pt.Y, mParent.Handle, 0)
            ' 0 means the menu was dismissed without a choice, and -1 is treated the same way.
            If (effectiveID <> 0) And (effectiveID <> -1) Then
                Dim ici As New CMINVOKECOMMANDINFOEX()
                ici.cbSize = Marshal.SizeOf(ici)
                ' A numeric lpVerb (and lpVerbW, which the shell reads with CMIC.UNICODE) tells the shell
                ' this is a menu offset, not a verb string. The offset is the command ID less idCmdFirst, which was 1.
                ici.lpVerb = CType(effectiveID - 1, IntPtr)
                ici.lpVerbW = CType(effectiveID - 1, IntPtr)
                ici.lpDirectory = Path.GetDirectoryName(filename)
                ici.lpDirectoryW = Path.GetDirectoryName(filename)
                ici.ptInvoke = pt
                ' UNICODE makes the shell read the W fields, and PTINVOKE makes it use ptInvoke as
                ' the invocation point.
                ici.fMask = CMIC.UNICODE Or CMIC.PTINVOKE
                ici.nShow = 1
                mIContextMenu.InvokeCommand(ici)
            End If
        Catch ex As Exception

        End Try
        ' Runs whether or not a command was chosen, so afterwards WndProc returns False and the
        ' menu cannot invoke again.
        Cleanup()
    End Sub

    Private Sub Cleanup()
        If mIContextMenu IsNot Nothing Then Marshal.ReleaseComObject(mIContextMenu)
        mIContextMenu = Nothing
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
        Cleanup()
    End Sub

    ''' <summary>
    ''' Returns True when the shell handled the message, so the owning form should not process it
    ''' further. It returns False when no menu is held or the shell declined the message.
    ''' </summary>
    Public Function WndProc(ByRef m As Message) As Boolean
        If mIContextMenu IsNot Nothing Then
            Select Case m.Msg
                Case WM.INITMENUPOPUP,
                 WM.DRAWITEM,
                 WM.MEASUREITEM
                    Try
                        ' The interface is queried for each message and released right away, so no
                        ' extra reference outlives the call.
                        Dim mnu2 As IContextMenu2 = QueryInterface(Of IContextMenu2)(mIContextMenu)
                        If mnu2 IsNot Nothing Then
                            Dim err As Integer = mnu2.HandleMenuMsg(m.Msg, m.WParam, m.LParam)
                            Marshal.ReleaseComObject(mnu2)
                            If err = 0 Then Return True
                        End If
                    Catch ex As Exception
                    End Try

                Case WM.MENUCHAR
                    ' only supported by IContextMenu3
                    Try
                        Dim mnu3 As IContextMenu3 = QueryInterface(Of IContextMenu3)(mIContextMenu)
                        If mnu3 IsNot Nothing Then
                            Dim res As IntPtr = IntPtr.Zero
                            Dim err As Integer = mnu3.HandleMenuMsg2(m.Msg, m.WParam, m.LParam, res)
                            Marshal.ReleaseComObject(mnu3)
                            If err = 0 Then
                                m.Result = res
                                Return True
                            End If
                        End If
                    Catch ex As Exception
                    End Try

            End Select
        End If
        Return False
    End Function
End Class
