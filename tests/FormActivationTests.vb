Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation

' The activation window as the program creates it, on the shipped database, its message boxes answered by a timer.
Public Class FormActivationTests
    Implements IDisposable

    ''' <summary>
    ''' The activation window under test, built once for each test.
    ''' </summary>
    Private ReadOnly form As FormActivation
    ''' <summary>
    ''' Titles of the dialogs that the timer has answered, in order; tests count these to see how
    ''' many boxes appeared.
    ''' </summary>
    Private ReadOnly messageBoxes As New List(Of String)
    ''' <summary>
    ''' The button text the timer looks for first, falling back to OK; a test sets it to choose No.
    ''' </summary>
    Private answer As String = "OK"
    Private WithEvents watcher As New Timer With {.Interval = 50}

    Public Sub New()
        ' The timer starts before the form exists so that a modal box shown while the form loads
        ' is answered. A box's modal loop still runs timer ticks, which is how clicks made with
        ' PerformClick return.
        watcher.Start()
        form = New FormActivation()
        form.Show()
        ' Lets the load and layout messages queued by Show run before a test begins.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        watcher.Stop()
        form.Dispose()
    End Sub

    Private Sub watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watcher.Tick
        ' The form list is copied because clicking a dialog's button closes the dialog and changes
        ' OpenForms during the loop.
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim button As Button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = answer OrElse b.Text = "OK")
            If box IsNot form AndAlso button IsNot Nothing Then
                messageBoxes.Add(box.Text)
                button.PerformClick()
            End If
        Next
    End Sub

    Private Function FrontPanel() As Control
        ' Child index 0 is the top of the z-order, so the panel with the lowest index among the
        ' four is the one showing.
        Return {form.Panel2, form.Panel3, form.Panel4, form.Panel5}.OrderBy(Function(panel) form.Controls.GetChildIndex(panel)).First()
    End Function

    Private Sub Paste(ByVal text As String)
        ' The clipboard is set so that btnPaste reads this text.
        Clipboard.SetText(text)
        form.btnPaste.PerformClick()
    End Sub

    <Fact>
    Public Sub StartFindsNoActivationAndShowsTheFirstChoice()
        Assert.Empty(messageBoxes)
        Assert.Same(form.Panel2, FrontPanel())
        Assert.True(lock)
    End Sub

    <Fact>
    Public Sub UnlockOpensTheUnlockPanelAndBackReturns()
        form.btnUnlock.PerformClick()
        Assert.Same(form.Panel4, FrontPanel())

        form.btnback1.PerformClick()
        Assert.Same(form.Panel2, FrontPanel())
    End Sub

    <Fact>
    Public Sub PastePutsTheClipboardIntoTheUnlockCodeAndEnablesSubmit()
        Assert.False(form.btnSubmit.Enabled)

        Paste("pasted unlock code")

        Assert.Equal("pasted unlock code", form.TxtEnter.Text)
        Assert.True(form.btnSubmit.Enabled)
    End Sub

    <Fact>
    Public Sub SubmitOfACodeForAnotherTextIsAMismatchAndLeavesTheDatabase()
        ' The file's text is saved before submit so the test can prove that submit does not write
        ' to the database.
        Dim database As String = File.ReadAllText(DatabaseFile)
        ' A well-formed code, encrypted with the shared values but from text that does not match
        ' this machine, so it decrypts yet mismatches.
        Paste(RijndaelSimple.Encrypt("no unlock code", passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize))
        form.TextBox1.Text = "1234"

        form.btnSubmit.PerformClick()

        ' Exactly one box appears, and both fields are emptied.
        Assert.Equal(1, messageBoxes.Count)
        Assert.Equal("", form.TxtEnter.Text)
        Assert.Equal("", form.TextBox1.Text)
        Assert.True(lock)
        Assert.Equal(database, File.ReadAllText(DatabaseFile))
    End Sub

    <Fact>
    Public Sub SubmitOfTextThatIsNoCodeShowsTheError()
        ' The pasted text is not a valid code, so the test expects an error box, with both fields
        ' left as they were.
        Paste("this is no code")
        form.TextBox1.Text = "1234"

        form.btnSubmit.PerformClick()

        Assert.Equal(1, messageBoxes.Count)
        Assert.Equal("this is no code", form.TxtEnter.Text)
        Assert.Equal("1234", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub SubmitOfAnEmptyCodeDoesNothing()
        Paste(" ")
        ' After the paste, the code box is emptied so that submit sees no code.
        form.TxtEnter.Text = ""
        form.TextBox1.Text = "1234"

        form.btnSubmit.PerformClick()

        Assert.Empty(messageBoxes)
        Assert.Equal("1234", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ActivateShowsTheRequestCodeOfThisMachine()
        form.btnActive.PerformClick()

        Assert.Empty(messageBoxes)
        Assert.Same(form.Panel3, FrontPanel())
        ' The request code decrypts to six fields separated by "|": the first five are not empty,
        ' fields(1) is the MAC address of an adapter that is up, fields(4) is the host name, and
        ' fields(5) is a fixed suffix.
        Dim fields As String() = RijndaelSimple.Decrypt(form.TxtEncrypt.Text, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize).Split("|"c)
        Assert.Equal(6, fields.Length)
        Assert.DoesNotContain("", fields.Take(5))
        Assert.Contains(fields(1), NetworkInterface.GetAllNetworkInterfaces().Where(Function(adapter) adapter.OperationalStatus = OperationalStatus.Up).Select(Function(adapter) adapter.GetPhysicalAddress().ToString()))
        Assert.Equal(Dns.GetHostName(), fields(4))
        Assert.Equal(".Perception_Mapping", fields(5))
    End Sub

    <Fact>
    Public Sub CopyPutsTheRequestCodeOnTheClipboardAndBackReturns()
        form.btnActive.PerformClick()
        ' The clipboard is cleared so that a leftover value cannot pass the check.
        Clipboard.Clear()

        form.btnCopy.PerformClick()
        Assert.Equal(form.TxtEncrypt.Text, Clipboard.GetText())

        form.btnBack.PerformClick()
        Assert.Same(form.Panel2, FrontPanel())
    End Sub

    <Fact>
    Public Sub HelpHasTheDocumentBesideTheProgramOpened()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim viewer As String = Path.Combine(folder, "viewer")
        Dim received As String = Path.Combine(folder, "received")
        ' A viewer script that writes its first argument into received, so the test can read which
        ' path it was given.
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > """ & received & """" & vbLf)
        Process.Start("chmod", "+x """ & viewer & """").WaitForExit()
        ' The test expects btnHelp to launch the program named by MONO_HELP_VIEWER with the
        ' document's path.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)

        form.btnHelp.PerformClick()

        Dim deadline As Date = Now.AddSeconds(10)
        ' The viewer runs in another process, so the test polls for up to 10 seconds. It waits for
        ' a non-empty file because the shell's redirect creates the file before printf writes to
        ' it.
        Do Until (File.Exists(received) AndAlso New FileInfo(received).Length > 0) OrElse Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        Assert.Empty(messageBoxes)
        ' Backslashes become slashes so that a Windows-style path compares with the assembly's
        ' folder.
        Dim document As String = File.ReadAllText(received).Replace("\", "/")
        Assert.StartsWith(Path.GetDirectoryName(GetType(FormActivation).Assembly.Location), document)
        Assert.True(File.Exists(document), document)
    End Sub

    <Fact>
    Public Sub CancelAnsweredNoKeepsTheWindow()
        ' The confirmation shown by Cancel is answered with No instead of OK.
        answer = "No"

        form.btnCancel.PerformClick()

        Assert.Equal(1, messageBoxes.Count)
        Assert.True(form.Visible)
    End Sub

End Class
