''' <summary>
''' Drives Form1 through its user interface and checks both what it shows and what it writes to the
''' registry. Every test opens the form through ShowForm1, clicks buttons by control name, and
''' counts the modal boxes that a polling timer closes on its behalf. Button1 and Button2 must each
''' set a value of 1 under their own key, and Button3 and Button4 must set it back to 0. Another
''' test lowers the effective user around a click, then restores root, to check that an error box
''' appears and nothing is written.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' These are full paths in the form that Registry.GetValue takes, with the root name included;
    ''' one test strips that prefix to reach the same key under Registry.LocalMachine.
    ''' </summary>
    Private Const ClassKey As String = "HKEY_LOCAL_MACHINE\SYSTEM\ControlSet001\Control\Class\{4D36E968-E325-11CE-BFC1-08002BE10318}\0000"
    Private Const VideoKey As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Video\{154229D9-2695-4849-A329-88A1A7C4860A}\0000"
    Private Const ValueName As String = "Display1_DownScalingSupported"

    ''' <summary>
    ''' Sets the test process's effective user: 65534 (nobody) may not write the registry folder, 0 (root) may.
    ''' </summary>
    Private Declare Function seteuid Lib "libc" (ByVal uid As Integer) As Integer

    ''' <summary>
    ''' Runs action while a timer closes every modal form (message box) that comes up; returns how many did.
    ''' </summary>
    Private Shared Function CloseMessageBoxes(ByVal action As Action) As Integer
        ' This tracks the forms already closed, so a box still open on the next tick is not
        ' counted twice, because Add returns False for a repeat.
        Dim closed As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' ToList takes a snapshot, because closing a form removes it
                                   ' from OpenForms while the loop is still running.
                                   For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If open.Modal AndAlso closed.Add(open) Then open.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            ' Disposing stops the timer even when action throws, so later code is not scanned by a
            ' leftover timer.
            timer.Dispose()
        End Try
        Return closed.Count
    End Function

    Private Shared Function ShowForm1() As Form1
        Dim form As New Form1
        ' Form1 must bring up exactly two modal boxes on showing; any other count fails the test
        ' here.
        Assert.Equal(2, CloseMessageBoxes(Sub() form.Show()))
        Return form
    End Function

    ''' <summary>
    ''' Clicks the named button of form; returns how many message boxes came up.
    ''' </summary>
    Private Shared Function Click(ByVal form As Form, ByVal button As String) As Integer
        ' Controls(button) looks the button up by its Name, and PerformClick runs the handler
        ' before returning.
        Return CloseMessageBoxes(AddressOf DirectCast(form.Controls(button), Button).PerformClick)
    End Function

    ''' <summary>
    ''' Icons are compared by their saved bytes, since two separately loaded Icon objects are
    ''' distinct references.
    ''' </summary>
    Private Shared Function IconBytes(ByVal icon As Drawing.Icon) As Byte()
        Using stream As New IO.MemoryStream
            icon.Save(stream)
            Return stream.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub StartWarnsTwiceThenShowsTheWindowWithItsIcon()
        Using form As Form1 = ShowForm1()
            Assert.True(form.Visible)
            Assert.Equal("Higher Netbook Resolution", form.Text)
            Dim resource As Drawing.Icon = New ComponentModel.ComponentResourceManager(GetType(Form1)).GetObject("$this.Icon")
            Assert.Equal(IconBytes(resource), IconBytes(form.Icon))
        End Using
    End Sub

    <Theory>
    <InlineData("Button1", "Button3", ClassKey)>
    <InlineData("Button2", "Button4", VideoKey)>
    Public Sub ButtonSetsItsValueAndRestoreClearsIt(ByVal button As String, ByVal restore As String, ByVal key As String)
        Using form As Form1 = ShowForm1()
            Assert.Equal(1, Click(form, button))
            Assert.Equal(1, Registry.GetValue(key, ValueName, Nothing))
            Assert.Equal(1, Click(form, restore))
            Assert.Equal(0, Registry.GetValue(key, ValueName, Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub ButtonWithoutAdministratorRightsShowsAnErrorAndChangesNothing()
        Using form As Form1 = ShowForm1()
            ' Deleting the key first lets the final Null check show that the click wrote nothing;
            ' passing False avoids an exception when the key is absent.
            Registry.LocalMachine.DeleteSubKeyTree(ClassKey.Substring("HKEY_LOCAL_MACHINE\".Length), False)
            Assert.Equal(0, seteuid(65534))
            Try
                Assert.Equal(1, Click(form, "Button1"))
            Finally
                ' This restores root in Finally so the Null check and later tests run with write
                ' access.
                seteuid(0)
            End Try
            Assert.Null(Registry.GetValue(ClassKey, ValueName, Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub HelpButtonOpensTheHelpWindow()
        Using form As Form1 = ShowForm1()
            Assert.Equal(0, Click(form, "Button5"))
            Dim window As Help = Application.OpenForms.OfType(Of Help).Single()
            Assert.True(window.Visible)
            ' Closing the window keeps a stray Help form out of later OpenForms checks.
            window.Close()
        End Using
    End Sub

End Class
