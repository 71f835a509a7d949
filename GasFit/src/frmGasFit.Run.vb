' Runs an R engine on a decrypted copy of a GasFit R script, passing dataset, parameter and
' plotting options as command-line switches built from the form's controls. It then collects R's
' output into a log and shows that log in an editor. Form fields (strFilename, strParmsFilename,
' strResultDirectory, LaunchedProcess, ProcessID, UserRequestedStop) link the run handler with the
' text-box handlers that fill the file names, the exit handler that can kill a live run, and the
' Exited callback. KryptonCheckBox3 picks one of two run modes: redirected streams with a
' message-pumping wait loop, or a visible shell-launched window with a blocking wait. Helpers pick
' a file name that does not clash, look up open forms by name, and shorten path strings for
' display.
Option Explicit On
Option Strict Off

Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

Imports WebUpdate
Imports CryptoRegLib

Partial Public Class frmGasFit
    Inherits KryptonForm

    ''' <summary>
    ''' Its single value, 256, is passed as the length argument to every GetShortPathName call in
    ''' this file.
    ''' </summary>
    Enum DirectoryPathLength
        WindowsXP = 256
    End Enum

    ''' <summary>
    ''' The run goes in this order: validate inputs, decrypt the script to a temp file, choose a
    ''' fresh results directory, build the arguments, launch and wait, then report the exit code.
    ''' Any exception jumps to one error box, which restores only the status label and the two R
    ''' buttons.
    ''' </summary>
    Private Sub KryptonButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton4.Click
        ' --------------------------------------------------------------------
        Dim strUsrR As String = "SCRIPT_KEY"
        Dim objCrypto As New CryptoRegLib.clsCrypto
        ' ---------------------------------------------------------------------

        Try
            ' -----------------------------------------------------------------
            frmSplash.Hide()
            ' -----------------------------------------------------------------
            ' check if the R engine was selected
            ' -----------------------------------------------------------------
            If KryptonComboBox1.Text = "" Then
                ' With no engine path there is nothing to launch, so the run stops before any temp
                ' file is created.
                MessageBox.Show("Please select an R engine", "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' -----------------------------------------------------------------
            Dim x As Long
            ' This shortened engine path becomes the FileName of the launched process.
            Dim strProgramName As String = GetShortPathName(KryptonComboBox1.Text, DirectoryPathLength.WindowsXP)
            ' -----------------------------------------------------------------
            ' check if the dataset file was specified
            ' -----------------------------------------------------------------
            If strFilename = "" And KryptonCheckBox2.Checked = False Then
                ' Both file-name checks are skipped when KryptonCheckBox2 is checked, the mode
                ' that sends /newXML, so dataset and parameter names may then be empty.
                MessageBox.Show("Please select the dataset file name", "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' -----------------------------------------------------------------
            ' check if the parameter file was specified
            ' -----------------------------------------------------------------
            If strParmsFilename = "" And KryptonCheckBox2.Checked = False Then
                MessageBox.Show("Please select the parameters file name", "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' -----------------------------------------------------------------
            ' check if the R script file was specifified
            ' -----------------------------------------------------------------
            If File.Exists(KryptonComboBox2.Text) = False Then
                ' Only the script's existence is tested here; an engine path that cannot be
                ' started surfaces as an exception from Process.Start, caught below.
                MessageBox.Show("The R script file was not found. Execution aborted!", "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' -----------------------------------------------------------------
            ' creates one copy of the .txt file into a temporary location so as not to corrupt the original file
            ' so that it can be encrypted/decrypted in place.
            ' -----------------------------------------------------------------
            Dim strArguments As String
            ' GetTempFileName creates an empty file with a unique name, which FileDecrypt then
            ' fills with the plain script; that file is deleted after the run.
            Dim strScriptFilename As String = My.Computer.FileSystem.GetTempFileName()
            objCrypto.FileDecrypt(KryptonComboBox2.Text, strScriptFilename, strUsrR)
            ' -----------------------------------------------------------------
            ' Shorten paths for Windows XP (<= 256)
            ' -----------------------------------------------------------------
            Dim strFile As String = GetShortPathName(strScriptFilename, DirectoryPathLength.WindowsXP)
            ' -----------------------------------------------------------------

            ' -----------------------------------------------------------------
            ' Defines an unique result directory
            ' -----------------------------------------------------------------
            x = 0
            ' Worked example: if the short dataset path is C:\DATA\SET.TXT and
            ' C:\DATA\SET.TXT_results exists, the loop tries SET.TXT_results1, SET.TXT_results2
            ' and so on until no directory has that name. The folder is only named here, not
            ' created.
            strResultDirectory = GetShortPathName(strFilename, DirectoryPathLength.WindowsXP) & "_results"
            While Directory.Exists(strResultDirectory)
                x += 1
                ' x starts at 0 and is incremented before use, so the first suffixed name ends in
                ' _results1; x is reused later as a loop index.
                strResultDirectory = GetShortPathName(strFilename, DirectoryPathLength.WindowsXP) & "_results" & x.ToString.Trim
            End While
            ' -----------------------------------------------------------------

            ' -----------------------------------------------------------------
            strArguments = strFile
            ' Each value is appended straight after its switch with no space or quotes, and
            ' switches are separated by single spaces, e.g. "C:\TEMP\TMP1.TMP /fileC:\DATA\SET.TXT
            ' /parmsC:\DATA\P.XML". A space inside a path would split it, and every path here goes
            ' through GetShortPathName first.
            strArguments &= " /file" & GetShortPathName(strFilename, DirectoryPathLength.WindowsXP) & " /parms" & GetShortPathName(strParmsFilename, DirectoryPathLength.WindowsXP)


            ' The three modes are exclusive in this order: KryptonCheckBox1 adds only
            ' /readparsetup; otherwise KryptonCheckBox2 adds only /newXML; otherwise every
            ' plotting and fitting switch below is added. If both boxes are checked,
            ' KryptonCheckBox1 wins.
            If KryptonCheckBox1.Checked Then

                strArguments &= " /readparsetup"

            ElseIf KryptonCheckBox2.Checked Then

                strArguments &= " /newXML"

            Else

                ' Each radio group adds at most one switch; if no button in a group is checked,
                ' that switch is left out rather than given a default.
                If KryptonRadioButton6.Checked Then
                    strArguments &= " /fmt0"
                ElseIf KryptonRadioButton5.Checked Then
                    strArguments &= " /fmt1"
                ElseIf KryptonRadioButton4.Checked Then
                    strArguments &= " /fmt2"
                End If

                If KryptonRadioButton1.Checked Then
                    strArguments &= " /nls0"
                ElseIf KryptonRadioButton2.Checked Then
                    strArguments &= " /nls1"
                ElseIf KryptonRadioButton3.Checked Then
                    strArguments &= " /nls2"
                ElseIf KryptonRadioButton11.Checked Then
                    strArguments &= " /nls3"
                End If

                If KryptonRadioButton9.Checked Then
                    strArguments &= " /gphtype0"
                ElseIf KryptonRadioButton8.Checked Then
                    strArguments &= " /gphtype1"
                ElseIf KryptonRadioButton7.Checked Then
                    strArguments &= " /gphtype2"
                ElseIf KryptonRadioButton10.Checked Then
                    strArguments &= " /gphtype3"
                End If

                ' The numeric size is sent as is; the resolution text is only trimmed, so /gphres
                ' may go out empty.
                strArguments &= " /gphsize" & KryptonNumericUpDown2.Value.ToString.Trim
                strArguments &= " /gphres" & KryptonTextBox7.Text.Trim

                If KryptonCheckBox6.Checked Then
                    strArguments &= " /HMS"
                End If
                If KryptonCheckBox7.Checked Then
                    strArguments &= " /Ankom"
                End If
                If KryptonCheckBox10.Checked Then
                    strArguments &= " /pltprof"
                End If
                If KryptonCheckBox4.Checked Then
                    strArguments &= " /nf"
                End If
                If KryptonCheckBox9.Checked Then
                    strArguments &= " /poly"
                End If
                If KryptonCheckBox11.Checked Then
                    strArguments &= " /pltfrac"
                End If
                If KryptonCheckBox13.Checked Then
                    strArguments &= " /pltcmp"
                End If
                If KryptonCheckBox12.Checked Then
                    strArguments &= " /pltfit"
                End If
                If KryptonCheckBox5.Checked Then
                    strArguments &= " /ss"
                End If
                If KryptonCheckBox8.Checked Then
                    strArguments &= " /scaleSSE"
                End If
                If KryptonCheckBox14.Checked Then
                    strArguments &= " /saveres"
                End If
                If KryptonCheckBox15.Checked Then
                    strArguments &= " /showstats"
                End If

                ' Prefixing "0" makes an empty box convert to 0, which skips the switch. "2.5"
                ' becomes "02.5", i.e. 2.5, which is positive, so " /p12.5" is sent using the
                ' trimmed original text.
                If CDbl("0" & KryptonTextBox3.Text) > 0 Then
                    strArguments &= " /p1" & KryptonTextBox3.Text.Trim
                End If

                If CDbl("0" & KryptonTextBox4.Text) > 0 Then
                    strArguments &= " /p2" & KryptonTextBox4.Text.Trim
                End If

                If KryptonCheckBox16.Checked Then
                    If KryptonTextBox5.Text <> "" Then
                        ' Spaces become commas, e.g. "1 2 3" gives " /x1,2,3". The list is sent
                        ' only when the box is checked and the text is not empty.
                        strArguments &= " /x" & KryptonTextBox5.Text.Trim.Replace(" ", ",")
                    End If
                End If

                ' Unlike /p1 and /p2, /gn is always sent, and its value is rewritten through CDbl
                ' rather than copied as text: an empty box gives " /gn0" and "5" gives " /gn5".
                strArguments &= " /gn" & CDbl("0" & KryptonTextBox6.Text.Trim).ToString

            End If
            ' -----------------------------------------------------------------
            Dim objProcess As New Process
            ' -----------------------------------------------------------------
            ' run process for the R GasFit Script
            ' -----------------------------------------------------------------
            Dim strStream, strStreamError As String
            ' -----------------------------------------------------------------
            Dim objEditor As New frmEditor()
            ' The status label borrows KryptonLabel9's text colour. It is refreshed and DoEvents
            ' is called so "R Running..." paints before the possibly long wait.
            With KryptonLabel10
                .Text = "R Running..."
                .Visible = True
                .StateCommon.ShortText.Color1 = KryptonLabel9.StateCommon.ShortText.Color1
                .Refresh()
            End With
            Application.DoEvents()
            ' -----------------------------------------------------------------
            Me.Cursor = Cursors.WaitCursor
            ' -----------------------------------------------------------------
            objProcess.StartInfo.FileName = strProgramName
            objProcess.StartInfo.Arguments = strArguments
            objProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            ' Timer1 is started with a 3000 ms interval, and this method never stops it.
            Timer1.Enabled = True
            Timer1.Interval = 3000
            Timer1.Start()
            ' LaunchedProcess lets the exit button find and kill the R process while this handler
            ' is still waiting.
            LaunchedProcess = objProcess
            ' -----------------------------------------------------------------
            If KryptonCheckBox3.Checked = False Then
                ' -----------------------------------------------------------------
                objProcess.StartInfo.UseShellExecute = False
                'You can only redirect streams, if UseShellExecute is false.
                'Reading both Standard output AndAlso error can be done only asynchronously due To deadlock situations that could arise.
                ' CAUTION: There are some deadlock situations that can occur, So careful design Is necessary!
                objProcess.StartInfo.CreateNoWindow = True
                ' Redirecting both streams needs UseShellExecute False. CreateNoWindow hides the
                ' console, so R's output reaches only the log written below.
                objProcess.StartInfo.RedirectStandardOutput = True
                objProcess.StartInfo.RedirectStandardError = True
                objProcess.EnableRaisingEvents = True
                ' ProcessExited fires only because EnableRaisingEvents is set, and it is attached
                ' only in this redirected mode.
                AddHandler objProcess.Exited, AddressOf ProcessExited
                ' -----------------------------------------------------------------
            Else
                ' -----------------------------------------------------------------
                objProcess.StartInfo.UseShellExecute = True
                ' In this mode R runs in its own visible window: no streams are captured, no log
                ' is written and no editor opens.
                objProcess.StartInfo.CreateNoWindow = False
                ' -----------------------------------------------------------------
            End If
            ' -----------------------------------------------------------------
            UserRequestedStop = False
            ' UserRequestedStop is cleared before Start, so ProcessExited reports a kill only if a
            ' stop is requested during this run. ProcessID is read right after Start because Id
            ' exists only once the process does.
            objProcess.Start()
            ProcessID = objProcess.Id
            ' -----------------------------------------------------------------
            Dim strQuitCode As String
            ' -----------------------------------------------------------------
            If Me.KryptonCheckBox3.Checked = False Then

                ' -----------------------------------------------------------------
                Dim objStreamReader As StreamReader = objProcess.StandardOutput
                Dim objStreamReaderError As StreamReader = objProcess.StandardError
                ' -----------------------------------------------------------------
                KryptonButton2.Enabled = False
                KryptonButton5.Enabled = False
                ' KryptonButton4 is this handler's own button; disabling it stops the DoEvents
                ' loop below from starting a second run re-entrantly. KryptonButton3 is the only
                ' button left enabled while R runs.
                KryptonButton4.Enabled = False
                KryptonButton1.Enabled = False
                KryptonButton3.Enabled = True
                KryptonComboBox1.Enabled = False
                ' Timer2 and the KryptonGroup6 panel are active only for the wait loop and are
                ' stopped and hidden right after it.
                TextBox7.Text = ""
                Timer2.Enabled = True
                Timer2.Start()
                With KryptonGroup6
                    .Visible = True
                    .BringToFront()
                End With

                ' DoEvents keeps the form painting and the enabled button clickable while this
                ' loop polls HasExited; the loop spins until R exits or is killed.
                Do While Not objProcess.HasExited
                    Application.DoEvents()
                Loop

                Timer2.Stop()
                With KryptonGroup6
                    .Visible = False
                    .SendToBack()
                End With
                ' -----------------------------------------------------------------
                strStream = objStreamReader.ReadToEnd
                ' Both streams are read to the end only after R has exited, so all output is held
                ' in memory at once.
                Dim strExecutionCompleted, strErrorMessageLogFN As String
                ' Output is split on line feeds, empty pieces are dropped, and each kept line gets
                ' a leading NewLine. E.g. "a", line feed, "b", line feed splits into "a", "b", ""
                ' and gives NewLine a NewLine b. With no line feed the text is kept whole, and
                ' empty output becomes NewLine "None".
                Dim arrOutput() As String = Split(strStream, Chr(10))
                Dim SortedText As String = String.Empty
                Dim arrOutputError() As String
                Dim SortedTextError As String
                If arrOutput.Length > 1 Then
                    For x = 0 To arrOutput.Length - 1
                        If arrOutput(x) <> "" Then
                            SortedText = SortedText & Environment.NewLine & arrOutput(x)
                        End If
                    Next
                Else
                    If strStream.Length > 0 Then
                        SortedText = strStream
                    Else
                        SortedText = Environment.NewLine & "None"
                    End If

                End If

                ' -----------------------------------------------------------------
                strStreamError = objStreamReaderError.ReadToEnd
                ' Standard error follows the same rules and fills the "Warnings from R Script"
                ' section of the log.
                arrOutputError = Split(strStreamError, Chr(10))
                SortedTextError = String.Empty
                If arrOutputError.Length > 1 Then
                    For x = 0 To arrOutputError.Length - 1
                        If arrOutputError(x) <> "" Then
                            SortedTextError = SortedTextError & Environment.NewLine & arrOutputError(x)
                        End If
                    Next
                Else
                    If strStreamError.Length > 0 Then
                        SortedTextError = strStreamError
                    Else
                        SortedTextError = Environment.NewLine & "None"
                    End If
                End If

                ' -----------------------------------------------------------------
                objProcess.EnableRaisingEvents = False

                ' -----------------------------------------------------------------
                KryptonButton2.Enabled = True
                KryptonButton5.Enabled = True
                KryptonButton4.Enabled = True
                KryptonButton1.Enabled = True
                KryptonButton3.Enabled = False
                KryptonComboBox1.Enabled = True
                ' -----------------------------------------------------------------
                ' save proccess into a log
                ' -----------------------------------------------------------------
                strErrorMessageLogFN = getDistinctFilename(strResultDirectory & "\" & "warnings.txt")

                ' getDistinctFilename avoids overwriting an earlier log: if warnings.txt exists,
                ' warnings1.txt, warnings2.txt and so on are tried. If the results directory does
                ' not exist after the run, the log goes to strWorkDirectory instead.
                If Directory.Exists(strResultDirectory) = False Then
                    strErrorMessageLogFN = getDistinctFilename(strWorkDirectory & "\" & "warnings.txt")
                End If
                strExecutionCompleted = "File: " & IO.Path.GetFileName(strGasFitFilename) & Environment.NewLine &
                                        "Date: " & Format(Now, "MMM/dd/yyyy hh:mm:ss") & Environment.NewLine &
                                        Environment.NewLine & Environment.NewLine &
                                        "Warnings from R Script" & Environment.NewLine &
                                        "------------------------------------" & SortedTextError & Environment.NewLine &
                                        Environment.NewLine & Environment.NewLine &
                                        "Output (Last to First)" & Environment.NewLine & "--------------------------------" & SortedText & Environment.NewLine
                ' Append is False, so the file is written fresh; its name was chosen so that no
                ' file had it yet.
                My.Computer.FileSystem.WriteAllText(strErrorMessageLogFN, strExecutionCompleted, False)
                ' display the result output
                ' -----------------------------------------------------------------
                objEditor.TextBox2.Text = strErrorMessageLogFN
                ' The editor receives the log's path in TextBox2, not its text. It is shown
                ' modeless, so this handler carries on to the cleanup.
                objEditor.Text = "Editor - " & IO.Path.GetFileName(strErrorMessageLogFN)
                ' -----------------------------------------------------------------
                objEditor.Show()
                ' -----------------------------------------------------------------
                ' close open handles
                ' -----------------------------------------------------------------
                objStreamReader.Close()
                objStreamReaderError.Close()
                objStreamReader = Nothing
                objStreamReaderError = Nothing
                ' -----------------------------------------------------------------

            Else

                ' -----------------------------------------------------------------
                objProcess.WaitForExit()

            End If
            ' -----------------------------------------------------------------
            Me.Cursor = Cursors.Default
            ' -----------------------------------------------------------------
            If objProcess.HasExited = False Then
                objProcess.Kill()
                LaunchedProcess = Nothing
            End If

            ' -----------------------------------------------------------------
            ' delete temporary file
            ' -----------------------------------------------------------------
            Call File.Delete(strScriptFilename)
            ' -----------------------------------------------------------------
            KryptonLabel10.Visible = False
            KryptonLabel10.StateCommon.ShortText.Color1 = KryptonLabel9.StateCommon.ShortText.Color1
            KryptonButton13.Visible = True
            KryptonButton14.Visible = True
            ' -----------------------------------------------------------------
            If objProcess.ExitCode = 0 Then
                ' Exit codes 0, 25 to 28 and -1 get fixed wording here; any other code is shown as
                ' its number. ExitCode and ExitTime are read before Close, which releases the
                ' process handle they rely on.
                strQuitCode = "Quit sucessfully"
            ElseIf objProcess.ExitCode = 25 Then
                strQuitCode = "Library not found"
            ElseIf objProcess.ExitCode = 26 Then
                strQuitCode = "XML file was created"
            ElseIf objProcess.ExitCode = 27 Then
                strQuitCode = "Data file not found"
            ElseIf objProcess.ExitCode = 28 Then
                strQuitCode = "Could not install package(s). You will have to do it manually"
            ElseIf objProcess.ExitCode = -1 Then
                strQuitCode = "User stopped"
            Else
                strQuitCode = objProcess.ExitCode.ToString
            End If
            ' -----------------------------------------------------------------
            MessageBox.Show("GasFit execution was closed at: " & objProcess.ExitTime & Environment.NewLine & "Quit code: " & strQuitCode, "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' -----------------------------------------------------------------
            objProcess.Close()
            objProcess = Nothing
            ' Clearing LaunchedProcess makes the exit button treat the application as idle again.
            LaunchedProcess = Nothing
            ' -----------------------------------------------------------------

        Catch ex As Exception

            ' The cursor, button states and Timer1 are not reset in this branch.
            MessageBox.Show("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine & ex.Message, "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
            KryptonLabel10.Visible = False
            KryptonButton13.Visible = True
            KryptonButton14.Visible = True

        End Try

    End Sub

    ''' <summary>
    ''' Reports nothing on a normal finish; a message appears only when UserRequestedStop is True,
    ''' confirming a stop with the process Id, exit time and code. No SynchronizingObject is set, so
    ''' Process raises this event on a thread-pool thread, not the UI thread.
    ''' </summary>
    Private Sub ProcessExited(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim objProcess As Process = CType(sender, Process)

        If Not objProcess Is Nothing And UserRequestedStop Then
            MessageBox.Show("The process ID " & objProcess.Id & " was killed at: " & objProcess.ExitTime & "." & Environment.NewLine & _
                            "Exit Code: " & objProcess.ExitCode)
        End If

    End Sub

    ''' <summary>
    ''' Returns fpathfile unchanged if no file has that name. Otherwise it appends 1, 2, and so on
    ''' before the extension until a free name is found, e.g. C:\R\warnings.txt, then
    ''' C:\R\warnings1.txt, then C:\R\warnings2.txt. Only files are checked, not folders, and
    ''' nothing is created, so the name is free only at the moment of the check.
    ''' </summary>
    Public Function getDistinctFilename(ByVal fpathfile As String) As String
        ' get the distinct filename
        Dim x As Integer = 1
        Dim just_fpath As String
        Dim just_fname As String
        Dim just_extension As String
        Dim temp_file As String

        temp_file = fpathfile
        just_fpath = Path.GetDirectoryName(fpathfile)
        just_fname = Path.GetFileNameWithoutExtension(fpathfile)
        just_extension = Path.GetExtension(fpathfile)
        Do While File.Exists(temp_file)
            temp_file = just_fpath & "\" & just_fname & x.ToString.Trim & just_extension
            x += 1
        Loop
        Return temp_file

    End Function

    ''' <summary>
    ''' A new About form is created on each click and shown modally.
    ''' </summary>
    Private Sub KryptonButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton6.Click

        Dim frmAbouts As New frmAbout
        frmAbouts.ShowDialog()

    End Sub

    ''' <summary>
    ''' Closes the splash form if it is open, then asks before disposing the main form; if the
    ''' launched process is still running, it offers to kill it first. Declining any prompt leaves
    ''' everything as it was. LaunchedProcess is Nothing whenever no run is active, because the run
    ''' handler clears it at the end.
    ''' </summary>
    Private Sub KryptonButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' ----------------------------------------------------------------
        Dim objProcess As Process = LaunchedProcess
        ' ----------------------------------------------------------------
        Try

            If IsFormVisible("frmSplash", False, False, True) = True Then
                frmSplash.Close()
            End If

        Catch ex As Exception

            ' If closing the splash form throws, the main form is disposed at once, without any
            ' prompt.
            Me.Dispose()

        End Try
        ' ----------------------------------------------------------------
        ' close process
        ' ----------------------------------------------------------------
        If IsNothing(objProcess) = True Then

            ' ----------------------------------------------------------------
            If MessageBox.Show("Do you want to exit GasFit?", "GasFit System", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' ----------------------------------------------------------------
                objProcess = Nothing
                Me.Dispose()

                Exit Sub

            End If
            ' ----------------------------------------------------------------

        Else

            ' Any exception from the checks below is reported, and then the process is killed and
            ' the form disposed without further prompts.
            Try

                If objProcess.HasExited = False Then

                    ' -----------------------------------------------------------
                    If MessageBox.Show("The process " & objProcess.Id & " is active and running. Do you want to stop it and exit GasFit?", "GasFit System", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' -----------------------------------------------------------
                        objProcess.Kill()
                        objProcess = Nothing
                        ' -----------------------------------------------------------
                        Me.Dispose()
                        ' -----------------------------------------------------------
                        Exit Sub
                        ' -----------------------------------------------------------
                    End If

                Else

                    ' -----------------------------------------------------------
                    If MessageBox.Show("Do you want to exit GasFit?", "GasFit System", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' -----------------------------------------------------------
                        objProcess = Nothing
                        ' -----------------------------------------------------------
                        Me.Dispose()
                        ' -----------------------------------------------------------
                        Exit Sub
                        ' -----------------------------------------------------------
                    End If

                End If
                ' -----------------------------------------------------------

            Catch ex As Exception

                MessageBox.Show("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine & ex.Message, "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)

                objProcess.Kill()
                objProcess = Nothing
                Me.Dispose()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Opens the interactive Rgui.EXE from the selected engine's folder, e.g. C:\R\bin\Rscript.exe
    ''' gives C:\R\bin\Rgui.EXE. Nothing happens if no engine is chosen or that file is missing. The
    ''' process is neither tracked nor waited for.
    ''' </summary>
    Private Sub KryptonButton13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonButton13.Click

        Dim strRguiexecutable As String

        If KryptonComboBox1.Text <> "" Then

            strRguiexecutable = Path.GetDirectoryName(KryptonComboBox1.Text) & "\Rgui.EXE"

            If File.Exists(strRguiexecutable) = True Then

                Dim objProcess As Process
                objProcess = New Process

                objProcess.StartInfo.FileName = strRguiexecutable
                objProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                objProcess.StartInfo.UseShellExecute = True
                objProcess.StartInfo.CreateNoWindow = False
                objProcess.Start()

            End If

        End If

    End Sub

    ''' <summary>
    ''' KryptonTextBox5 supplies the /x list only while this box is checked, so its Enabled state
    ''' follows the box.
    ''' </summary>
    Private Sub KryptonCheckBox16_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonCheckBox16.CheckedChanged

        If KryptonCheckBox16.Checked = True Then

            KryptonTextBox5.Enabled = True

        Else

            KryptonTextBox5.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' The local strFilename shadows the form field of the same name, so dropping a file sets only
    ''' the script combo box. Only the first dropped file is used, and it is added to the list on
    ''' each drop even if it is already there. Indexing the Object returned by GetData with (0)
    ''' relies on late binding under Option Strict Off.
    ''' </summary>
    Private Sub KryptonComboBox2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles KryptonComboBox2.DragDrop
        Dim strFilename As String

        strFilename = e.Data.GetData(DataFormats.FileDrop)(0)
        With KryptonComboBox2
            .Items.Add(strFilename)
            .Text = strFilename

        End With

    End Sub

    ''' <summary>
    ''' Shared by the script combo box and both file text boxes. The Copy effect is set only for
    ''' file drops, so any other data shows the no-drop cursor.
    ''' </summary>
    Private Sub KryptonComboBox2_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles KryptonComboBox2.DragEnter, KryptonTextBox1.DragEnter, KryptonTextBox2.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the engine list with getREngines and selects its last entry. The R buttons are
    ''' hidden and the status label shown while this runs.
    ''' </summary>
    Private Sub KryptonButton14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KryptonButton14.Click

        Me.Cursor = Cursors.WaitCursor
        KryptonButton13.Visible = False
        KryptonButton14.Visible = False
        KryptonLabel10.Visible = True

        Call getREngines(Nothing)
        If KryptonComboBox1.Items.Count > 0 Then KryptonComboBox1.Text = CStr(KryptonComboBox1.Items.Item(KryptonComboBox1.Items.Count - 1))

        KryptonButton13.Visible = True
        KryptonButton14.Visible = True
        KryptonLabel10.Visible = False

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' With ModifyString, MeasureText writes the shortened, ellipsized text into the string it is
    ''' given. The input is copied first so the caller's string is left untouched. The width is
    ''' limited to targetWidth and the height is passed as 0.
    ''' </summary>
    Function ShortenPathString( _
       pathString As String, targetWidth As Integer, _
       targetFont As Font, FormatFlags As TextFormatFlags) _
       As String

        ' Create a copy of the input.
        Dim resultPath As String = String.Copy(pathString)

        TextRenderer.MeasureText(resultPath, targetFont, _
            New Size(targetWidth, 0), _
            FormatFlags Or TextFormatFlags.ModifyString)

        Return resultPath

    End Function

    ''' <summary>
    ''' Keeps the field strFilename in step with the text box, and the run handler reads that field.
    ''' The label shows the long file name with its short form in parentheses, or "File not found"
    ''' in red; an empty box leaves the label as it was.
    ''' </summary>
    Private Sub KryptonTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonTextBox1.TextChanged
        If strFilename <> KryptonTextBox1.Text Then strFilename = KryptonTextBox1.Text
        Me.ToolTip1.SetToolTip(KryptonTextBox1.TextBox, strFilename)
        If strFilename <> "" Then

            ' test file
            If My.Computer.FileSystem.FileExists(strFilename) Then

                With lblDatasetFilename
                    lblDatasetFilename.Text = Path.GetFileName(strFilename) & " (" & Path.GetFileName(GetShortPathName(strFilename, DirectoryPathLength.WindowsXP)) & ")"
                    .StateCommon.ShortText.Color1 = KryptonLabel6.StateCommon.ShortText.Color1
                End With

            Else

                With lblDatasetFilename
                    .Text = "File not found"
                    .StateCommon.ShortText.Color1 = Color.Red
                End With

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the dataset box, for strParmsFilename and its label, with KryptonLabel3 as
    ''' the normal colour source.
    ''' </summary>
    Private Sub KryptonTextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonTextBox2.TextChanged

        If strParmsFilename <> KryptonTextBox2.Text Then strParmsFilename = KryptonTextBox2.Text
        Me.ToolTip1.SetToolTip(KryptonTextBox2.TextBox, strParmsFilename)
        ' ----------------------------------------------------------------
        If strParmsFilename <> "" Then

            If My.Computer.FileSystem.FileExists(strParmsFilename) Then
                With lblParmsFilename
                    .Text = Path.GetFileName(strParmsFilename) & " (" & Path.GetFileName(GetShortPathName(strParmsFilename, DirectoryPathLength.WindowsXP)) & ")"
                    .StateCommon.ShortText.Color1 = KryptonLabel3.StateCommon.ShortText.Color1
                End With
            Else

                With lblParmsFilename
                    .Text = "File not found"
                    .StateCommon.ShortText.Color1 = Color.Red
                End With

            End If

        End If
        ' ----------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Matches form names case-insensitively and acts only on the first match, returning straight
    ''' after, so OpenForms is not walked again after Close removes an entry. Returns False if no
    ''' open form has that name; whether the form is Visible is never tested.
    ''' </summary>
    Private Function IsFormVisible(ByVal myForm As String, ByVal BringToFront As Boolean, ByVal SendToBack As Boolean, ByVal CloseIt As Boolean) As Boolean

        For myFrm As Integer = 0 To My.Application.OpenForms.Count - 1
            If My.Application.OpenForms.Item(myFrm).Name.ToUpper = myForm.ToUpper Then

                If BringToFront = True Then
                    My.Application.OpenForms.Item(myFrm).BringToFront()
                End If

                If SendToBack = True Then
                    My.Application.OpenForms.Item(myFrm).SendToBack()
                End If

                If CloseIt = True Then
                    My.Application.OpenForms.Item(myFrm).Close()
                End If

                IsFormVisible = True
                Exit Function

            End If
        Next
        IsFormVisible = False
    End Function

    ''' <summary>
    ''' The tooltip shows the full path, which may be wider than the combo box.
    ''' </summary>
    Private Sub KryptonComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonComboBox2.SelectedIndexChanged
        Me.ToolTip1.SetToolTip(KryptonComboBox2.ComboBox, KryptonComboBox2.Text)
    End Sub

    Private Sub KryptonComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonComboBox1.SelectedIndexChanged
        Me.ToolTip1.SetToolTip(KryptonComboBox1.ComboBox, KryptonComboBox1.Text)
    End Sub
    ''' <summary>
    ''' Checks that the plot size is about 12 times the resolution, accepting ratios from 10.8 to
    ''' 13.2 (12 plus or minus 10%). E.g. resolution 300 with size 3000 gives a ratio of 10, below
    ''' 10.8, so 3600 is offered: Yes sets it, Cancel returns focus to the size control, and No
    ''' keeps 3000. The / operator divides in floating point, and a resolution of zero or less skips
    ''' the check.
    ''' </summary>
    Private Sub KryptonTextBox7_LostFocus(sender As Object, e As EventArgs) Handles KryptonTextBox7.LostFocus

        Dim Width As Long = Convert.ToInt64(KryptonNumericUpDown2.Value)
        Dim CurResolution As Long = CLng(KryptonTextBox7.Text)

        If CurResolution > 0 Then

            If Width / CurResolution < 10.8 Or Width / CurResolution > 13.2 Then

                Dim res As DialogResult = MessageBox.Show("For the plot resolution of " & KryptonTextBox7.Text & " dpi, the recommended plot size is " & Format(12 * CurResolution, "####") & ". Do you accept this recommendation?", "Gasfit", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                If res = Windows.Forms.DialogResult.Yes Then
                    KryptonNumericUpDown2.Value = 12 * CurResolution
                ElseIf res = Windows.Forms.DialogResult.Cancel Then
                    KryptonNumericUpDown2.Focus()
                End If

            End If

        End If

    End Sub

End Class
