<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'declarações
    ''' <summary>
    ''' These arrays start as Nothing. Reading Length or running For Each over them before a
    ''' directory listing is assigned throws NullReferenceException.
    ''' </summary>
    Dim oFileInfoCollection() As IO.FileInfo
    Dim oFileInfoCollectionX() As IO.FileInfo
    Dim oFileInfoX As IO.FileInfo
    Dim oFileInfo As System.IO.FileInfo
    ''' <summary>
    ''' Integer fields start at 0, so the totals below need no reset before the first run, but they
    ''' keep their values between runs until code sets them again.
    ''' </summary>
    Dim IndiceC4names As Integer
    ''' <summary>
    ''' Single keeps about seven significant digits, so a quotient such as 1920 / 1080 is stored as
    ''' about 1.777778.
    ''' </summary>
    Dim Ratio As Single

    Const GUI = "C819ac32-2056-419e-b8fb-edc7b69081ef"

#Region " Windows Form Designer generated code "

    'required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' The declaration is Shared, so it can be called without a form instance. CharSet Auto makes
    ''' the marshaller pick the Unicode entry point on Windows NT systems. SetLastError True keeps
    ''' the Win32 error code, so Marshal.GetLastWin32Error can read it right after the call. wParam
    ''' and lParam are Int32 here, so only values that fit in 32 bits can be passed. SendMessage
    ''' does not return until the target window has processed the message, so sending to a window
    ''' whose thread is blocked blocks the caller as well.
    ''' </summary>
    <Runtime.InteropServices.DllImportAttribute("user32.dll", EntryPoint:="SendMessage", CharSet:=Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Int32, _
            ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    End Function
End Class
