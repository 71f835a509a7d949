' Runs a Krypton form that gathers what an R run needs: an Rscript engine found on disk, an R
' script that lies beside the program, a dataset file and a parameters file. Load fills the engine
' and script lists, then opens a .GFF file named on the command line through the KryptonButton2
' handler. Paired buttons share handlers that tell the dataset from the parameters file by sender,
' and SetFilename takes both dialog and drag-drop choices, keeping strWorkDirectory at the
' dataset's folder. While a process is held in LaunchedProcess, Timer1 animates the Run button and
' Timer2 logs elapsed and processor time; Stop kills that process after raising UserRequestedStop.
Imports System.Text
Imports System.ComponentModel
Imports System.Threading
Imports System.Security.Permissions
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGasFit
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' The handlers below use these roles: KryptonTextBox1 holds the dataset path,
        ''' KryptonTextBox2 the parameters path, KryptonComboBox1 the Rscript paths,
        ''' KryptonComboBox2 the R scripts, KryptonButton3 is Stop and its Enabled state marks a
        ''' run, KryptonButton4 carries the animated image, TextBox7 is the log and
        ''' KryptonNumericUpDown1 gives the log interval in seconds.
        ''' </summary>
        Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Friend WithEvents KryptonButton6 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton5 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton4 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
        Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
        Friend WithEvents KryptonTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonButton7 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton8 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton9 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton10 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonTextBox2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents KryptonCheckBox1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonNumericUpDown1 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Friend WithEvents KryptonRadioButton3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton7 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton8 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton9 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonRadioButton10 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonTextBox3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonTextBox6 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents KryptonTextBox5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonTextBox4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonNumericUpDown2 As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Friend WithEvents KryptonCheckBox15 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox14 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox13 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox12 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox11 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox10 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox9 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox8 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox7 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonCheckBox4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonGroup6 As ComponentFactory.Krypton.Toolkit.KryptonGroup
        Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
        Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
        Friend WithEvents Timer1 As System.Windows.Forms.Timer
        Friend WithEvents Timer2 As System.Windows.Forms.Timer
        Friend WithEvents KryptonButton11 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
        Friend WithEvents KryptonButton12 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonButton13 As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Friend WithEvents KryptonComboBox2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Friend WithEvents KryptonCheckBox16 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
        Friend WithEvents KryptonButton14 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblDatasetFilename As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblParmsFilename As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonTextBox7 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonRadioButton11 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

    Private strFilename As String
    Private strParmsFilename As String
    ''' <summary>
    ''' Folder of the chosen dataset, used as the starting folder of the open dialog; it stays empty
    ''' until a dataset is chosen.
    ''' </summary>
    Private strWorkDirectory As String
    ''' <summary>
    ''' Set from the first command-line argument when it ends in .GFF, before the KryptonButton2
    ''' handler is called.
    ''' </summary>
    Private strGasFitFilename As String
    Private strResultDirectory As String
    ''' <summary>
    ''' True only while Load calls the KryptonButton2 handler for a command-line file, and False
    ''' again straight after.
    ''' </summary>
    Private AutoOpen As Boolean
    ''' <summary>
    ''' Process id shown in each Timer2 log line.
    ''' </summary>
    Private ProcessID As Integer
    Private UserRequestedStop As Boolean
    ' Has the user requested the run stop?  

    Private mProcess As System.Diagnostics.Process
    ''' <summary>
    ''' Index into ImageList1 of the image now on KryptonButton4; Timer1 cycles it during a run.
    ''' </summary>
    Private intRImage As Integer

    ''' <summary>
    ''' Declare Auto binds to the Unicode entry point on Windows NT systems; the function returns
    ''' the length copied, or the size needed when the buffer is too small, or zero on failure.
    ''' </summary>
    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" (ByVal strLongPath As String, ByVal objStringBuilder As StringBuilder, ByVal intBufferSize As Integer) As Integer

    Private Declare Auto Function GetLongPathName Lib "kernel32.dll" (ByVal strShortPath As String, ByVal objStringBuilder As StringBuilder, ByVal intBufferSize As Integer) As Integer

    ''' <summary>
    ''' Disposes the designer's component container only on an explicit dispose, then lets the base
    ''' form dispose its controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The process of the running analysis, kept so Stop and Exit can find and kill it.
    ''' </summary>
    Private Property LaunchedProcess() As System.Diagnostics.Process
        Get
            Return mProcess
        End Get
        Set(ByVal value As System.Diagnostics.Process)
            mProcess = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the short (8.3) form of strLongPath. Where the call fails, or kernel32 is not
    ''' available (as under Mono), the path comes back unchanged.
    ''' </summary>
    Private Function GetShortPathName(ByVal strLongPath As String, ByVal intBufferSize As DirectoryPathLength) As String
        ' The builder's capacity and the size passed to the API are the same value, so a returned
        ' length above it means the short path did not fit.
        Dim objStringBuilder As New StringBuilder(intBufferSize)
        Try
            ' Resolves to the kernel32 declaration because a StringBuilder is passed; the empty
            ' Catch turns any exception from the call into the fallback below.
            Dim intLength As Integer = GetShortPathName(strLongPath, objStringBuilder, intBufferSize)
            ' Zero means failure and a length above the buffer means it was too small; both cases
            ' fall through to return the path unchanged.
            If intLength > 0 And intLength <= intBufferSize Then Return objStringBuilder.ToString
        Catch ex As Exception
        End Try
        Return strLongPath
    End Function

    ''' <summary>
    ''' Lists the Rscript of each R installation under Program Files\R\*\bin and every Rscript on
    ''' the PATH, reporting each one on the splash when one is given.
    ''' </summary>
    Private Sub getREngines(ByVal dlgSplash As frmSplash)
        Dim lstFolders As New List(Of String)
        ' Program Files\R is searched first, so engines found on the PATH come after them in the
        ' list.
        Dim strRFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles), "R")

        If IO.Directory.Exists(strRFolder) Then
            For Each strVersion As String In IO.Directory.GetDirectories(strRFolder)
                lstFolders.Add(IO.Path.Combine(strVersion, "bin"))
            Next
        End If
        ' Each PATH entry is tried as a folder; entries that are not folders just fail the
        ' File.Exists test below.
        lstFolders.AddRange(Environment.GetEnvironmentVariable("PATH").Split(IO.Path.PathSeparator))

        KryptonComboBox1.Items.Clear()
        For Each strFolder As String In lstFolders
            ' Both names are tried so an engine is found whether or not it carries the .exe
            ' extension.
            For Each strEngine As String In {IO.Path.Combine(strFolder, "Rscript.exe"), IO.Path.Combine(strFolder, "Rscript")}
                ' The Contains test compares whole strings exactly, so a folder reached both
                ' through Program Files and through PATH is listed once only when both spellings
                ' match.
                If IO.File.Exists(strEngine) And Not KryptonComboBox1.Items.Contains(strEngine) Then
                    KryptonComboBox1.Items.Add(strEngine)
                    If dlgSplash IsNot Nothing Then
                        dlgSplash.KryptonLabel1.Text = "R engine found: " & strEngine
                        dlgSplash.Refresh()
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shows the splash while the R engines are searched and selects the last one, as Refresh
    ''' does. Lists the R scripts that lie beside the program, and opens a .GFF file given on the
    ''' command line.
    ''' </summary>
    Private Sub frmGasFit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        frmSplash.Show()
        frmSplash.Refresh()

        Call getREngines(frmSplash)
        ' Selects the last engine found, which is an engine from the PATH whenever one exists
        ' there, otherwise the last Program Files folder listed.
        If KryptonComboBox1.Items.Count > 0 Then KryptonComboBox1.Text = CStr(KryptonComboBox1.Items.Item(KryptonComboBox1.Items.Count - 1))
        KryptonButton13.Visible = True
        KryptonButton14.Visible = True

        ' The full paths of all .R files in the program's folder are listed, and the first is
        ' preselected when there is any.
        KryptonComboBox2.Items.AddRange(IO.Directory.GetFiles(My.Application.Info.DirectoryPath, "*.R"))
        If KryptonComboBox2.Items.Count > 0 Then KryptonComboBox2.Text = CStr(KryptonComboBox2.Items.Item(0))

        ' Only the first argument is looked at, and ToUpper makes the .GFF test case-insensitive.
        If My.Application.CommandLineArgs.Count > 0 AndAlso My.Application.CommandLineArgs(0).ToUpper.EndsWith(".GFF") Then
            strGasFitFilename = My.Application.CommandLineArgs(0)
            AutoOpen = True
            KryptonButton2_Click(Me, EventArgs.Empty)
            AutoOpen = False
        End If

        frmSplash.Hide()
    End Sub

    ''' <summary>
    ''' Stops the running analysis. ProcessExited then reports the kill.
    ''' </summary>
    Private Sub KryptonButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton3.Click
        ' The flag is raised before the kill so that anything reacting to the process ending can
        ' tell a user stop from a normal end; it is set even when no process is running.
        UserRequestedStop = True
        If LaunchedProcess IsNot Nothing AndAlso LaunchedProcess.HasExited = False Then
            LaunchedProcess.Kill()
        End If
    End Sub

    ''' <summary>
    ''' Selects the dataset file (KryptonButton7) or the parameters file (KryptonButton12).
    ''' </summary>
    Private Sub KryptonButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton7.Click, KryptonButton12.Click
        With OpenFileDialog1
            ' Clearing the name keeps the previous choice from being preselected when the dialog
            ' is reused.
            .FileName = ""
            If strWorkDirectory <> "" Then
                .InitialDirectory = strWorkDirectory
            End If
            If sender Is KryptonButton7 Then
                .Filter = "Dataset files (*.csv;*.txt)|*.csv;*.txt|All files (*.*)|*.*"
            Else
                .Filter = "Parameters files (*.XML)|*.XML|All files (*.*)|*.*"
            End If
            .CheckFileExists = True
            ' Cancel leaves both boxes and the work directory as they were.
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            SetFilename(If(sender Is KryptonButton7, KryptonTextBox1, KryptonTextBox2), .FileName)
        End With
    End Sub

    ''' <summary>
    ''' Handles drops on either box; only the first of several dropped files is used.
    ''' </summary>
    Private Sub KryptonTextBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles KryptonTextBox1.DragDrop, KryptonTextBox2.DragDrop
        SetFilename(CType(sender, ComponentFactory.Krypton.Toolkit.KryptonTextBox), e.Data.GetData(DataFormats.FileDrop)(0))
    End Sub

    ''' <summary>
    ''' Puts a chosen file in its box. The dataset's folder becomes the work directory, as on Load.
    ''' </summary>
    Private Sub SetFilename(ByVal objTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox, ByVal strFile As String)
        objTextBox.Text = strFile
        ' Only the dataset box moves the work directory; a parameters file chosen elsewhere leaves
        ' it where it was.
        If objTextBox Is KryptonTextBox1 Then strWorkDirectory = IO.Path.GetDirectoryName(strFile)
    End Sub

    ''' <summary>
    ''' Opens the dataset file (KryptonButton11) or the parameters file (KryptonButton10) with its
    ''' associated application.
    ''' </summary>
    Private Sub KryptonButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton11.Click, KryptonButton10.Click
        Try
            ' Starting a document path opens it with whatever application the shell associates
            ' with its extension; an empty box or a missing association ends in the message box
            ' below.
            Process.Start(If(sender Is KryptonButton11, KryptonTextBox1.Text, KryptonTextBox2.Text))
        Catch ex As Exception
            MessageBox.Show("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine & ex.Message, "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the dataset file (KryptonButton8) or the parameters file (KryptonButton9) in the
    ''' simple editor.
    ''' </summary>
    Private Sub KryptonButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton8.Click, KryptonButton9.Click
        ' Each click opens a new, non-modal editor, so several files can be edited at once.
        Dim objEditor As New frmEditor()
        objEditor.TextBox2.Text = If(sender Is KryptonButton8, KryptonTextBox1.Text, KryptonTextBox2.Text)
        ' The title shows only the file name, taken from the path handed to the editor.
        objEditor.Text = "Editor - " & IO.Path.GetFileName(objEditor.TextBox2.Text)
        objEditor.Show()
    End Sub

    ''' <summary>
    ''' While R runs (the Stop button is enabled), alternates the Run button's image from ImageList1
    ''' and blinks the "R Running..." label. After the run it stops and puts the Run image back.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If KryptonButton3.Enabled Then
            ' Mod wraps the index back to the first image; with four images an index of 3 becomes
            ' (3 + 1) Mod 4 = 0.
            intRImage = (intRImage + 1) Mod ImageList1.Images.Count
            ' The label flips every tick, which makes it blink at the timer's rate.
            KryptonLabel10.Visible = Not KryptonLabel10.Visible
        Else
            Timer1.Stop()
            ' Once Stop is disabled the run is over, so the timer stops itself and the fixed Run
            ' image is looked up by its key.
            intRImage = ImageList1.Images.IndexOfKey("script32R4.png")
        End If
        KryptonButton4.Values.Image = ImageList1.Images(intRImage)
    End Sub

    ''' <summary>
    ''' Every "Update log" seconds while R runs, adds a line to the log view telling how long R has
    ''' been running and the processor time it has used.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The interval is read again on each tick, so a change to the update value takes effect
        ' from the next tick; 5 gives 5000 ms.
        Timer2.Interval = CInt(KryptonNumericUpDown1.Value) * 1000
        ' With no process or a finished one nothing is logged, but the timer keeps ticking.
        If LaunchedProcess Is Nothing OrElse LaunchedProcess.HasExited Then
            Exit Sub
        End If
        ' Elapsed time is the current time less the process start time, and both durations print
        ' as hours, minutes and seconds, as in "14:03:20  R process 1234 running for 00:05:12,
        ' processor time 00:04:58".
        TextBox7.AppendText(Format(Now, "HH:mm:ss") & "  R process " & ProcessID & " running for " & (Now - LaunchedProcess.StartTime).ToString("hh\:mm\:ss") & ", processor time " & LaunchedProcess.TotalProcessorTime.ToString("hh\:mm\:ss") & Environment.NewLine)
    End Sub

End Class
