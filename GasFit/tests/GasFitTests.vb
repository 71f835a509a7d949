Imports System.Reflection

''' <summary>
''' The main form's jobs, each through its buttons on a shown frmGasFit, with Debian's Rscript and
''' a small R script of the tests' own.
''' </summary>
Public Class GasFitTests
    Implements IDisposable

    Private Const strScript As String = "args <- commandArgs(trailingOnly = TRUE)" & vbLf &
        "cat(args, sep = ""\n"")" & vbLf &
        "cat(nrow(read.csv(sub(""^/file"", """", args[grep(""^/file"", args)]))), ""rows\n"")" & vbLf &
        "if (""/HMS"" %in% args) Sys.sleep(60)" & vbLf &
        "warning(""test warning"")" & vbLf
    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "gasfit-tests-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly frm As New frmGasFit

    Public Sub New()
        Directory.CreateDirectory(strDir)
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each objForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            objForm.Dispose()
        Next
        Directory.Delete(strDir, True)
    End Sub

    Private Shared Function Field(obj As Object, strName As String) As FieldInfo
        Return obj.GetType.GetField(strName, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    Private Function WriteFile(strName As String, strText As String) As String
        Dim strFile As String = Path.Combine(strDir, strName)
        File.WriteAllText(strFile, strText)
        Return strFile
    End Function

    ''' <summary>Chooses the dataset, parameters and script as the folder buttons do.</summary>
    Private Sub ChooseFiles()
        Dim objSetFilename As MethodInfo = frm.GetType.GetMethod("SetFilename", BindingFlags.NonPublic Or BindingFlags.Instance)
        objSetFilename.Invoke(frm, {frm.KryptonTextBox1, WriteFile("data.csv", "t,gas" & vbLf & "1,2" & vbLf & "2,4" & vbLf)})
        objSetFilename.Invoke(frm, {frm.KryptonTextBox2, WriteFile("parms.XML", "<parms/>")})
        frm.KryptonComboBox2.Text = WriteFile("fit.R", strScript)
    End Sub

    <Fact>
    Public Sub StartAndRefreshSelectTheLastREngine()
        Assert.Contains("/usr/bin/Rscript", frm.KryptonComboBox1.Items.Cast(Of String))
        Assert.Equal(frm.KryptonComboBox1.Items(frm.KryptonComboBox1.Items.Count - 1), frm.KryptonComboBox1.Text)
        frm.KryptonComboBox1.Text = ""
        frm.KryptonButton14.PerformClick()
        Assert.Equal(frm.KryptonComboBox1.Items(frm.KryptonComboBox1.Items.Count - 1), frm.KryptonComboBox1.Text)
    End Sub

    <Fact>
    Public Sub SaveAndLoadRoundTrip()
        ChooseFiles()
        frm.KryptonCheckBox6.Checked = True
        frm.KryptonNumericUpDown2.Value = 2400
        frm.KryptonTextBox6.Text = "7"
        Dim strGff As String = WriteFile("settings.GFF", "")
        Field(frm, "strGasFitFilename").SetValue(frm, strGff)
        Using objBoxes As New MessageBoxes(DialogResult.Cancel, DialogResult.Yes)
            frm.KryptonButton5.PerformClick()
            Assert.Equal("", File.ReadAllText(strGff))
            frm.KryptonButton5.PerformClick()
        End Using

        ' Opened at start as AutoOpen does it with a .GFF from the command line.
        Dim frm2 As New frmGasFit
        frm2.Show()
        Field(frm2, "strGasFitFilename").SetValue(frm2, strGff)
        Field(frm2, "AutoOpen").SetValue(frm2, True)
        frm2.GetType.GetMethod("KryptonButton2_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm2, {frm2, EventArgs.Empty})
        Assert.EndsWith(" - settings", frm2.Text)
        Assert.Equal(frm.KryptonTextBox1.Text, frm2.KryptonTextBox1.Text)
        Assert.Equal(frm.KryptonTextBox2.Text, frm2.KryptonTextBox2.Text)
        Assert.Equal(frm.KryptonComboBox2.Text, frm2.KryptonComboBox2.Text)
        Assert.True(frm2.KryptonCheckBox6.Checked)
        Assert.Equal(2400D, frm2.KryptonNumericUpDown2.Value)
        Assert.Equal("7", frm2.KryptonTextBox6.Text)
    End Sub

    <Fact>
    Public Sub LoadMarksMissingFilesAndStopsAtABadValue()
        Dim strGff As String = WriteFile("bad.GFF", "<?xml version=""1.0""?><Info><Dataset_filename>/nowhere/data.csv</Dataset_filename>" &
                                         "<Read_setup>True</Read_setup><Use_CMD>maybe</Use_CMD><Show_stats>False</Show_stats></Info>")
        Field(frm, "strGasFitFilename").SetValue(frm, strGff)
        Field(frm, "AutoOpen").SetValue(frm, True)
        Using objBoxes As New MessageBoxes()
            frm.GetType.GetMethod("KryptonButton2_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
            Assert.StartsWith("The following error(s) occurred:", objBoxes.Texts.Single)
        End Using
        Assert.Equal("/nowhere/data.csv", frm.KryptonTextBox1.Text)
        Assert.True(frm.KryptonCheckBox1.Checked)
        Assert.True(frm.KryptonCheckBox15.Checked)
    End Sub

    <Fact>
    Public Sub RunPassesTheOptionsToRAndWritesTheWarningsLog()
        ChooseFiles()
        frm.KryptonTextBox5.Text = "3 4"
        frm.KryptonCheckBox16.Checked = True
        Using objBoxes As New MessageBoxes()
            frm.KryptonButton4.PerformClick()
            Assert.EndsWith("Quit code: Quit sucessfully", objBoxes.Texts.Single)
        End Using
        Dim strLog As String = File.ReadAllText(Path.Combine(strDir, "warnings.txt"))
        Assert.Contains("test warning", strLog)
        Assert.Contains("/file" & Path.Combine(strDir, "data.csv"), strLog)
        Assert.Contains("/parms" & Path.Combine(strDir, "parms.XML"), strLog)
        Assert.Contains("/x3,4", strLog)
        Assert.Contains("2 rows", strLog)
        Dim objEditor As frmEditor = Application.OpenForms.OfType(Of frmEditor).Single
        Assert.Equal(strLog, objEditor.TextBox1.Text)
        Assert.True(frm.KryptonButton4.Enabled)
        Assert.False(frm.KryptonButton3.Enabled)
    End Sub

    <Fact>
    Public Sub RunRefusesWithoutEngineDatasetParametersOrScript()
        Using objBoxes As New MessageBoxes()
            frm.KryptonButton4.PerformClick()
            frm.KryptonComboBox1.Text = ""
            frm.KryptonButton4.PerformClick()
            frm.KryptonButton14.PerformClick()
            ChooseFiles()
            frm.KryptonTextBox2.Text = ""
            frm.KryptonButton4.PerformClick()
            frm.KryptonTextBox2.Text = Path.Combine(strDir, "parms.XML")
            frm.KryptonComboBox2.Text = Path.Combine(strDir, "missing.R")
            frm.KryptonButton4.PerformClick()
            Assert.Equal({"Please select the dataset file name", "Please select an R engine", "Please select the parameters file name",
                          "The R script file was not found. Execution aborted!"}, objBoxes.Texts)
        End Using
        Assert.False(File.Exists(Path.Combine(strDir, "warnings.txt")))
    End Sub

    <Fact>
    Public Sub StopEndsARunningAnalysis()
        ChooseFiles()
        frm.KryptonCheckBox6.Checked = True
        Dim dteStart As Date = Now
        Using objBoxes As New MessageBoxes()
            objBoxes.OnTick = Sub() If frm.KryptonButton3.Enabled Then frm.KryptonButton3.PerformClick()
            frm.KryptonButton4.PerformClick()
            Assert.Contains(objBoxes.Texts, Function(s) s.StartsWith("GasFit execution was closed at: "))
        End Using
        Assert.True((Now - dteStart).TotalSeconds < 30)
        Assert.DoesNotContain("2 rows", File.ReadAllText(Path.Combine(strDir, "warnings.txt")))
    End Sub

    <Fact>
    Public Sub DatasetLabelFollowsTheBoxAndTheEditorSavesTheFile()
        ChooseFiles()
        Assert.Equal("data.csv (data.csv)", frm.lblDatasetFilename.Text)
        frm.KryptonButton8.PerformClick()
        Dim objEditor As frmEditor = Application.OpenForms.OfType(Of frmEditor).Single
        Assert.StartsWith("t,gas", objEditor.TextBox1.Text)
        objEditor.TextBox1.Text = "t,gas" & vbLf & "9,9" & vbLf
        objEditor.KryptonButton1.PerformClick()
        Assert.Equal(objEditor.TextBox1.Text, File.ReadAllText(Path.Combine(strDir, "data.csv")))
        frm.KryptonTextBox1.Text = Path.Combine(strDir, "none.csv")
        Assert.Equal("File not found", frm.lblDatasetFilename.Text)
    End Sub

    <Fact>
    Public Sub GetDistinctFilenameCountsPastExistingFiles()
        Dim strLog As String = Path.Combine(strDir, "warnings.txt")
        Assert.Equal(strLog, frm.getDistinctFilename(strLog))
        WriteFile("warnings.txt", "")
        WriteFile("warnings1.txt", "")
        Assert.Equal(strDir & "\warnings2.txt", frm.getDistinctFilename(strLog))
    End Sub

    <Fact>
    Public Sub ExitAsksFirst()
        Using objBoxes As New MessageBoxes(DialogResult.No, DialogResult.Yes)
            frm.KryptonButton1.PerformClick()
            Assert.False(frm.IsDisposed)
            frm.KryptonButton1.PerformClick()
            Assert.Equal({"Do you want to exit GasFit?", "Do you want to exit GasFit?"}, objBoxes.Texts)
        End Using
        Assert.True(frm.IsDisposed)
    End Sub
End Class
