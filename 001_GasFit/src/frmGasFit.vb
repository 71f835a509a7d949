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
        ''' WithEvents lets methods attach to these controls' events through Handles clauses.
        ''' Assigning a different object to one of these fields moves those handlers to the new
        ''' object.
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
        ''' <summary>
        ''' Windows Forms timers raise Tick on the UI thread. Their handlers may use controls
        ''' directly, but the window does not respond while a handler is running.
        ''' </summary>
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
    Private strWorkDirectory As String
    Private strGasFitFilename As String
    Private strResultDirectory As String
    Private AutoOpen As Boolean
    Private ProcessID As Integer
    Private UserRequestedStop As Boolean
    ' Has the user requested the run stop?  

    Private mProcess As System.Diagnostics.Process
    Private intRImage As Integer

    ''' <summary>
    ''' Auto marshals the string arguments as Unicode, so the Unicode entry point is called on
    ''' current Windows. The StringBuilder must already have a capacity of at least intBufferSize
    ''' characters. A return of 0 means failure, for example when the path does not exist. A return
    ''' larger than intBufferSize means the buffer was too small, and that value is the size to
    ''' retry with. If the volume keeps no 8.3 names, the long path comes back unchanged.
    ''' </summary>
    Private Declare Auto Function GetShortPathName Lib "kernel32.dll" (ByVal strLongPath As String, ByVal objStringBuilder As StringBuilder, ByVal intBufferSize As Integer) As Integer

    ''' <summary>
    ''' The same buffer and return rules apply as for GetShortPathName, and the path must exist or
    ''' the call returns 0.
    ''' </summary>
    Private Declare Auto Function GetLongPathName Lib "kernel32.dll" (ByVal strShortPath As String, ByVal objStringBuilder As StringBuilder, ByVal intBufferSize As Integer) As Integer

    ''' <summary>
    ''' The debugger steps over this designer-maintained method instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when the call comes from the finalizer. On that path the managed
        ' components must not be touched, because they may already have been finalized. The
        ' Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's window handle and
        ' child controls are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
