''' <summary>
''' Lets the user set the Display1_DownScalingSupported DWORD under HKEY_LOCAL_MACHINE to 1 or 0, at
''' either of two registry paths, using four buttons, and opens the Help form from a fifth. Every
''' write handler follows one pattern: it writes the value, then shows a restart notice or, on an
''' access failure, asks for administrator rights. Two notices are shown when the form loads.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            ' Button1 and Button3 write 1 and 0 to this same Class path; SetValue creates the key
            ' or value if absent and stores the integer as a 32-bit DWORD.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\ControlSet001\Control\Class\{4D36E968-E325-11CE-BFC1-08002BE10318}\0000", "Display1_DownScalingSupported", 1, Microsoft.Win32.RegistryValueKind.DWord)
            MsgBox("Process completed successfully. Please restart your computer for changes to take effect!", vbExclamation)
        Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is Security.SecurityException
            MsgBox(ex.Message & vbNewLine & "Please run this Program as Administrator!", vbCritical)
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Try
            ' Button2 and Button4 target the Video path instead, writing 1 and 0 respectively.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Video\{154229D9-2695-4849-A329-88A1A7C4860A}\0000", "Display1_DownScalingSupported", 1, Microsoft.Win32.RegistryValueKind.DWord)
            MsgBox("Process completed successfully. Please restart your computer for changes to take effect!", vbExclamation)
        Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is Security.SecurityException
            MsgBox(ex.Message & vbNewLine & "Please run this Program as Administrator!", vbCritical)
        End Try

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Help.Show()

    End Sub

   
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Try
            ' Writing 0 overwrites the value that Button1 set rather than deleting it.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\ControlSet001\Control\Class\{4D36E968-E325-11CE-BFC1-08002BE10318}\0000", "Display1_DownScalingSupported", 0, Microsoft.Win32.RegistryValueKind.DWord)
            MsgBox("Process completed successfully. Please restart your computer for changes to take effect!", vbExclamation)
        Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is Security.SecurityException
            MsgBox(ex.Message & vbNewLine & "Please run this Program as Administrator!", vbCritical)
        End Try

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Try
            ' The success message appears only if SetValue returned without throwing.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Video\{154229D9-2695-4849-A329-88A1A7C4860A}\0000", "Display1_DownScalingSupported", 0, Microsoft.Win32.RegistryValueKind.DWord)
            MsgBox("Process completed successfully. Please restart your computer for changes to take effect!", vbExclamation)
        Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is Security.SecurityException
            MsgBox(ex.Message & vbNewLine & "Please run this Program as Administrator!", vbCritical)
        End Try

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both boxes are modal, so the form appears only after they are dismissed; nothing here
        ' checks for administrator rights.
        MsgBox("Run this Program as Administrater! If you did, proceed.", vbInformation)
        MsgBox("I am not to be held responceable if anything happens to your computer.", vbExclamation)

    End Sub
End Class
