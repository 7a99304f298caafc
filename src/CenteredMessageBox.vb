' Shows a standard message box centred over its owner form by installing a CBT hook for the
' current thread while the box is open. Show installs the hook only when the owner has a handle,
' is visible and is not minimised. The hook callback waits for the activation of a window whose
' class name matches, moves it into the middle of the owner within the owner's screen working
' area, and removes itself. The module fields carry the hook handle, delegate and owner from Show
' to the callback, so only one centred box can be pending at a time.
Imports System.Runtime.InteropServices
Imports System.Text

Partial Module CenteredMessageBox
    Private Const WH_CBT As Integer = 5
    Private Const HCBT_ACTIVATE As Integer = 5
    ''' <summary>
    ''' The three flags together make SetWindowPos change only the position, keeping the size,
    ''' z-order and activation as they are.
    ''' </summary>
    Private Const SWP_NOSIZE As UInteger = &H1UI
    Private Const SWP_NOZORDER As UInteger = &H4UI
    Private Const SWP_NOACTIVATE As UInteger = &H10UI

    Private Delegate Function HookProcedure(nCode As Integer, wParam As IntPtr, lParam As IntPtr) As IntPtr
    ''' <summary>
    ''' Four Integers in left, top, right, bottom order, the layout GetWindowRect fills.
    ''' </summary>
    Private Structure WindowRect
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    <DllImport("user32.dll", EntryPoint:="SetWindowsHookEx")>
    Private Function SetWindowsHookEx(idHook As Integer, lpfn As HookProcedure, hMod As IntPtr, dwThreadId As Integer) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="UnhookWindowsHookEx")>
    Private Function UnhookWindowsHookEx(hhk As IntPtr) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="CallNextHookEx")>
    Private Function CallNextHookEx(hhk As IntPtr, nCode As Integer, wParam As IntPtr, lParam As IntPtr) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetCurrentThreadId")>
    Private Function GetCurrentThreadId() As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="GetClassName", CharSet:=CharSet.Unicode)>
    Private Function GetClassName(hWnd As IntPtr, lpClassName As StringBuilder, nMaxCount As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="GetWindowRect")>
    Private Function GetWindowRect(hWnd As IntPtr, ByRef lpRect As WindowRect) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SetWindowPos")>
    Private Function SetWindowPos(hWnd As IntPtr, hWndInsertAfter As IntPtr, x As Integer, y As Integer, cx As Integer, cy As Integer, uFlags As UInteger) As Boolean
    End Function

    ''' <summary>
    ''' The delegate is kept in a field so it stays reachable while native code holds the function
    ''' pointer made from it.
    ''' </summary>
    Private hookProc As HookProcedure
    Private ownerForm As Form
    ''' <summary>
    ''' Zero means no hook is installed, and Show only installs one while it is zero.
    ''' </summary>
    Private hookHandle As IntPtr = IntPtr.Zero

    Friend Function Show(owner As Form, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
        Try
            ' A zero module handle with this thread's id limits the hook to the thread that
            ' creates the message box window. When the condition fails, the box appears at its
            ' default position.
            If hookHandle = IntPtr.Zero AndAlso owner IsNot Nothing AndAlso owner.IsHandleCreated AndAlso owner.Visible AndAlso owner.WindowState <> FormWindowState.Minimized Then
                ownerForm = owner
                hookProc = AddressOf HookCallback
                hookHandle = SetWindowsHookEx(WH_CBT, hookProc, IntPtr.Zero, GetCurrentThreadId())
            End If
        Catch
            ' If hook setup throws, no hook is recorded and the box is still shown, just not
            ' centred.
            hookHandle = IntPtr.Zero
        End Try

        Try
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        Finally
            ' The Finally removes the hook even when the callback never matched, so later windows
            ' on this thread are left alone.
            RemoveHook()
        End Try
    End Function

    Private Sub RemoveHook()
        ' This can run twice, once from the callback and again from Show; the second call finds
        ' zero and only clears the fields.
        If hookHandle <> IntPtr.Zero Then UnhookWindowsHookEx(hookHandle)
        hookHandle = IntPtr.Zero
        ownerForm = Nothing
    End Sub

    Private Function HookCallback(nCode As Integer, wParam As IntPtr, lParam As IntPtr) As IntPtr
        ' The handle is captured first because RemoveHook below zeroes the field before
        ' CallNextHookEx runs.
        Dim previousHook = hookHandle
        If nCode = HCBT_ACTIVATE Then
            Try
                Dim className As New StringBuilder(32)
                GetClassName(wParam, className, className.Capacity)
                If className.ToString() = Text.StringTable.aq() AndAlso ownerForm IsNot Nothing Then
                    Dim boxRect As New WindowRect
                    If GetWindowRect(wParam, boxRect) Then
                        Dim boxWidth = boxRect.Right - boxRect.Left
                        Dim boxHeight = boxRect.Bottom - boxRect.Top
                        Dim ownerBounds = ownerForm.Bounds
                        ' Integer division centres on the owner; for example, an owner at Left 100
                        ' and Width 800 with a box 300 wide gives x = 100 + 250 = 350.
                        Dim x = ownerBounds.Left + (ownerBounds.Width - boxWidth) \ 2
                        Dim y = ownerBounds.Top + (ownerBounds.Height - boxHeight) \ 2
                        Dim workArea = Screen.FromControl(ownerForm).WorkingArea
                        ' Min keeps the right edge inside the work area and Max then wins for the
                        ' left edge; for example, with a work area right of 1920 and a box 300
                        ' wide, x = 1800 becomes 1620.
                        x = Math.Max(workArea.Left, Math.Min(x, workArea.Right - boxWidth))
                        y = Math.Max(workArea.Top, Math.Min(y, workArea.Bottom - boxHeight))
                        SetWindowPos(wParam, IntPtr.Zero, x, y, 0, 0, SWP_NOSIZE Or SWP_NOZORDER Or SWP_NOACTIVATE)
                    End If
                    ' The hook is removed after the first matching activation, even when
                    ' GetWindowRect fails, so only one window is ever moved.
                    RemoveHook()
                End If
            Catch
            End Try
        End If

        ' The Catch above keeps exceptions from reaching native code, and every event is still
        ' passed on the chain.
        Return CallNextHookEx(previousHook, nCode, wParam, lParam)
    End Function
End Module
