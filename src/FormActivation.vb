Imports System.Security.Cryptography
Imports System.Management
Imports System.Data
Imports System.Data.OleDb
Public Class FormActivation

    Private oledbconn As New OleDbConnection()

    ''' <summary>
    ''' Runs before InitializeComponent, so no controls exist yet. Each command-line argument is
    ''' split on "=", and one whose first part is "/u" in any case (for example "/U=abc") makes the
    ''' constructor start msiexec from the system folder with "/i abc" and end the process.
    ''' </summary>
    Public Sub New()
        Dim Args() As String = System.Environment.GetCommandLineArgs
        Dim args2 As String
        Dim str As String
        Dim System32 As String

        Dim uninstall As System.Diagnostics.ProcessStartInfo


        For Each args2 In Args
            If args2.Split("=")(0).ToLower = "/u" Then
                str = args2.Split("=")(1)
                System32 = System.Environment.GetFolderPath(Environment.SpecialFolder.System)

                uninstall = New System.Diagnostics.ProcessStartInfo(System32 & "\msiexec.exe", "/i " & str)
                System.Diagnostics.Process.Start(uninstall)

                ' End stops the process at once, so the loop and InitializeComponent never run
                ' after a "/u" argument has been handled.
                Me.Close()
                Application.Exit()
                End
            End If
        Next

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Decides which panel the user sees first. It opens the database file, reads the stored
    ''' serial, rebuilds the activation key from HddNo and that serial, and looks for the key in
    ''' Encrypt_Decrypt. A match means the copy was unlocked before, so the language panel is shown
    ''' and lock is cleared; otherwise the activation panel is shown.
    ''' </summary>
    Private Sub FormActivation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim cmd As New OleDbCommand

        Dim adapter As New OleDbDataAdapter()

        Dim ds As DataSet = New DataSet()

        Try
            logoShock.Movie = My.Application.Info.DirectoryPath & "\resources\swf\logo.swf"

            DatabaseFile = My.Application.Info.DirectoryPath & "\db\PM_DB.si"
            oledbconn.ConnectionString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & DatabaseFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            oledbconn.Open()
            Dim sSQl As New String("SELECT ID from serial")
            cmd = oledbconn.CreateCommand()
            cmd.CommandText = sSQl
            adapter.SelectCommand = cmd
            ds.Clear()
            adapter.Fill(ds)

            Dim serialno As String

            ' Only the first row's ID is used. With an empty serial table the serial part is "",
            ' so the key is built from HddNo and the suffix alone.
            If ds.Tables(0).Rows.Count > 0 Then
                serialno = ds.Tables(0).Rows(0)("ID")
            Else
                serialno = ""
            End If

            ' getSerialKey is called before HddNo is read, because the key built below depends on
            ' HddNo.
            Call getSerialKey()
            ' Built in the same order (HddNo, suffix, serial) that the submit handler compares
            ' against the decrypted unlock code. The lookup that follows matches only if this
            ' output equals the stored unlock code text exactly.
            EncryptMsg = RijndaelSimple.Encrypt(HddNo & ".Perception_Mapping" & serialno, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)

            Dim sSQL9 As New String("SELECT EncryptHDDKey FROM Encrypt_Decrypt WHERE EncryptHDDKey=?")

            Dim cmd9 As New OleDbCommand(sSQL9, oledbconn)
            ' If(EncryptMsg, "") substitutes an empty string when EncryptMsg is Nothing, so the
            ' parameter always carries a string value.
            cmd9.Parameters.AddWithValue("@EncryptHDDKey", If(EncryptMsg, ""))
            Dim reader9 As OleDbDataReader = cmd9.ExecuteReader()

            ' Only whether a row exists matters; the reader's values are never read.
            If reader9.HasRows Then
                Panel5.Visible = True
                Panel2.Visible = False
                lock = False
                Panel5.BringToFront()
                btnGo.Focus()
                Me.Text = "PercepMap+ V3 Software: Select Language"

            Else
                Panel2.BringToFront()

            End If

            ' Closed here because SaveEncryptHdd opens the same shared connection again, and Open
            ' on an already open connection throws.
            oledbconn.Close()
        Catch ex As Exception
            ' Any failure (missing file, provider or query error) is only reported. The form then
            ' keeps whatever panel order the designer set.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try


    End Sub

    ''' <summary>
    ''' Has no Handles clause. It repeats btnActive_Click_1 without its Try block.
    ''' </summary>
    Private Sub btnActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Call getSerialKey()
        Call getMACAdd()
        Call getProcessorNo()
        Call getIPAddressPC()

        ' The request code lists five machine values and then the suffix, each joined by "|". For
        ' example "H|M|I|P|N|" followed by the suffix, in the order disk, MAC, IP, processor, PC
        ' name.
        CombineText = HddNo & "|" & MacAdd & "|" & IPAdd & "|" & ProcNo & "|" & PCName & "|" & ".Perception_Mapping"

        cipherText = RijndaelSimple.Encrypt(CombineText, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)

        TxtEncrypt.Text = cipherText


        Panel3.BringToFront()

    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Clipboard.SetDataObject(TxtEncrypt.Text)
    End Sub


    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel2.BringToFront()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBoxResult.Yes = MsgBox("Do you want to Exit?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Title:="PercepMap+ V3") Then
            End
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel4.BringToFront()
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It differs from btnGo_Click_1 in mapping RadioButton2 to "GER" rather
    ''' than "DA", and in not setting LoadCheck.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim splash As FormSplash

        If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False And RadioButton4.Checked = False Then
            MsgBox("Please select the default language to use:", MsgBoxStyle.Information, Title:="PercepMap+ V3")

        Else
            If RadioButton1.Checked = True Then
                ' The first choice leaves Language empty, so parameterLanguage is just
                ' "parameterDesc".
                Language = ""
                parameterLanguage = "parameterDesc" & Language
            ElseIf RadioButton2.Checked = True Then
                Language = "GER"
                parameterLanguage = "parameterDesc" & Language
            ElseIf RadioButton3.Checked = True Then
                Language = "JAP"
                parameterLanguage = "parameterDesc" & Language
            ElseIf RadioButton4.Checked = True Then
                Language = "CHI"
                parameterLanguage = "parameterDesc" & Language
            End If

            splash = New FormSplash
            ' Hides whichever form is active. ShowDialog then blocks here until the splash form
            ' closes.
            Form.ActiveForm.Hide()
            splash.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. Unlike btnSubmit_Click_1, it does nothing unless both the unlock code
    ''' and the serial box are non-empty.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' In VB, a string compared with Nothing using = is also true for "", so empty boxes
            ' take this silent branch.
            If TxtEnter.Text = Nothing Or TextBox1.Text = Nothing Then

            Else
                DecryptMsg = RijndaelSimple.Decrypt(TxtEnter.Text, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)
                Call getSerialKey()

                If HddNo & ".Perception_Mapping" & TextBox1.Text = DecryptMsg Then
                    Call SaveEncryptHdd()

                    MsgBox("Your software had been unlocked successfully.", MsgBoxStyle.Information, Title:="PercepMap+ V3")
                    Panel5.BringToFront()
                    Me.Text = "PercepMap+ V3 TRIZ Conflict Resolution Software: Select Language"



                Else

                    MsgBox("Your unlock code is mismatch. Please try again by provide the VALID unlock code", MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
                    TxtEnter.Text = Nothing
                    TextBox1.Text = Nothing
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")

        End Try


    End Sub

    Private Sub btnback1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Panel2.BringToFront()

    End Sub

    ''' <summary>
    ''' Persists a successful unlock so the next Load finds it. It stores the pasted unlock code,
    ''' replaces every serial row with the typed serial, and closes the connection. The three
    ''' statements run one after another without a transaction, so an exception part-way keeps the
    ''' ones already executed.
    ''' </summary>
    Private Sub SaveEncryptHdd()
        Dim sSQL As String

        Try
            sSQL = "INSERT INTO Encrypt_Decrypt(EncryptHDDKey)values(?)"
            oledbconn.Open()
            Dim cmd2 As New OleDbCommand(sSQL, oledbconn)
            cmd2.Parameters.AddWithValue("@EncryptHDDKey", TxtEnter.Text)
            cmd2.ExecuteNonQuery()

            Dim sSQL2 As String
            ' Removes all rows, so Load's first-row read afterwards sees only the serial inserted
            ' next.
            sSQL2 = "DELETE ID FROM serial"
            Dim cmd3 As New OleDbCommand(sSQL2, oledbconn)
            cmd3.ExecuteNonQuery()

            sSQL = "INSERT INTO serial(ID)values(?)"
            Dim cmd As New OleDbCommand(sSQL, oledbconn)
            cmd.Parameters.AddWithValue("@ID", TextBox1.Text)
            cmd.ExecuteNonQuery()

            oledbconn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBoxResult.Yes = MsgBox("Do you want to Exit?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Title:="PercepMap+ V3") Then
            End
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        Dim filename As String


        Try

            ' The help file is looked up beside the executable, under its resources folder.
            filename = My.Application.Info.DirectoryPath & "\resources\Activation PercepMap.pdf"

            Help.ShowHelp(Me.Parent, filename)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try

    End Sub

    ''' <summary>
    ''' Wired to btnGo. Sets the global language suffix that parameterLanguage uses to pick a
    ''' description column, then hands over to the splash form.
    ''' </summary>
    Private Sub btnGo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim splash As FormSplash

        Try
            ' And evaluates all four checks; the message appears only when no radio button is
            ' checked.
            If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False And RadioButton4.Checked = False Then
                MsgBox("Please select the default language to use:", MsgBoxStyle.Information, Title:="PercepMap+ V3")

            Else
                If RadioButton1.Checked = True Then
                    Language = ""
                    parameterLanguage = "parameterDesc" & Language
                ElseIf RadioButton2.Checked = True Then
                    Language = "DA"
                    parameterLanguage = "parameterDesc" & Language
                ElseIf RadioButton3.Checked = True Then
                    Language = "JAP"
                    parameterLanguage = "parameterDesc" & Language
                ElseIf RadioButton4.Checked = True Then
                    Language = "CHI"
                    parameterLanguage = "parameterDesc" & Language

                End If

                ' Set before the splash form is created, so it is already True when the splash
                ' form starts.
                LoadCheck = True
                splash = New FormSplash
                Form.ActiveForm.Hide()
                splash.ShowDialog()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try

    End Sub

    ''' <summary>
    ''' End terminates the process directly, without raising the form's closing events.
    ''' </summary>
    Private Sub GlassButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlassButton1.Click
        Try
            If MsgBoxResult.Yes = MsgBox("Do you want to Exit?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Title:="PercepMap+ V3") Then
                End
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try
    End Sub

    ''' <summary>
    ''' Both Visible and BringToFront are set because the Load path may have left panels hidden or
    ''' stacked differently.
    ''' </summary>
    Private Sub btnback1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnback1.Click

        Panel4.Visible = False
        Panel2.Visible = True
        Panel2.BringToFront()

    End Sub

    ''' <summary>
    ''' Wired to btnSubmit. It requires only a non-empty unlock code; an empty serial box simply
    ''' contributes "" to the comparison.
    ''' </summary>
    Private Sub btnSubmit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Try
            If TxtEnter.Text = Nothing Then

            Else
                DecryptMsg = RijndaelSimple.Decrypt(TxtEnter.Text, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)
                Call getSerialKey()

                ' The decrypted code must equal HddNo, the suffix and the typed serial joined with
                ' nothing between them. With HddNo "ABC" and serial "123", the plaintext must be
                ' "ABC", then the suffix, then "123".
                If HddNo & ".Perception_Mapping" & TextBox1.Text = DecryptMsg Then
                    Call SaveEncryptHdd()
                    MsgBox("Your software has been unlocked successfully.", MsgBoxStyle.Information, Title:="PercepMap+ V3")
                    Panel5.Visible = True
                    Panel4.Visible = False
                    ' Clearing lock matches the state Load sets when a stored key is found. The
                    ' same process can therefore continue without a restart.
                    lock = False
                    Panel5.BringToFront()
                    Me.Text = "PercepMap+ V3 TRIZ Conflict Resolution Software: Select Language"


                Else


                    MsgBox("Your unlock code is mismatch. Please try again by provide the VALID unlock code", MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
                    ' Both boxes are emptied, so the user must paste the code and retype the
                    ' serial.
                    TxtEnter.Text = Nothing
                    TextBox1.Text = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try
    End Sub

    Private Sub btnCopy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Try
            Clipboard.SetDataObject(TxtEncrypt.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try
    End Sub

    Private Sub btnBack_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Panel3.Visible = False
        Panel2.Visible = True

        Try
            Panel2.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try


    End Sub

    Private Sub btnUnlock_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlock.Click
        Try
            Panel4.Visible = True
            Panel4.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try
    End Sub

    ''' <summary>
    ''' Same confirm-then-End behaviour as the other exit buttons.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            If MsgBoxResult.Yes = MsgBox("Do you want to Exit?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Title:="PercepMap+ V3") Then
                End
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try
    End Sub

    ''' <summary>
    ''' Wired to btnActive. It gathers machine values and shows their encrypted form, which the user
    ''' copies to request an unlock code.
    ''' </summary>
    Private Sub btnActive_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActive.Click
        Try
            ' The four get calls run before CombineText is built, because it reads the values they
            ' are called to gather.
            Call getSerialKey()
            Call getMACAdd()
            Call getProcessorNo()
            Call getIPAddressPC()

            CombineText = HddNo & "|" & MacAdd & "|" & IPAdd & "|" & ProcNo & "|" & PCName & "|" & ".Perception_Mapping"

            cipherText = RijndaelSimple.Encrypt(CombineText, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)

            TxtEncrypt.Text = cipherText

            Panel2.Visible = False
            Panel3.Visible = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try
        ' Outside the Try block, so it runs even after an error was reported. TxtEncrypt may then
        ' still hold an earlier request code.
        Panel3.BringToFront()

    End Sub

    ''' <summary>
    ''' Submit is enabled before the paste. If the clipboard holds no text, GetData returns Nothing,
    ''' the box ends up empty, and submit does nothing.
    ''' </summary>
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        Try
            btnSubmit.Enabled = True
            TxtEnter.Text = CType(Clipboard.GetDataObject().GetData(DataFormats.Text), String)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Title:="PercepMap+ V3")
        End Try
    End Sub

End Class
