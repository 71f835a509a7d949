' Loads and saves the form's run settings as a .GFF file, an XML document whose root element Info
' holds one child element per setting. KryptonButton2_Click reads such a file, asking for it
' unless AutoOpen is set, and pushes each recognised value into its control. KryptonButton5_Click
' reads the same controls back and writes them under matching element names. Both methods use
' strGasFitFilename as the current file and strWorkDirectory as the default dialog folder, and the
' loader also sets strFilename and strParmsFilename. Names are matched by their upper-case form,
' so a setting added to one method must be added to the other under a name that upper-cases to the
' same key.
Imports System.IO
Imports System.Deployment.Application
Imports System.ComponentModel.Design
Imports System.Data.OleDb
Imports ComponentFactory.Krypton.Ribbon
Imports System.Threading.Thread
Imports System.Environment
Imports System.Math
Imports System.Security.Principal
Imports System.Drawing.Imaging
Imports System.Xml

Partial Public Class frmGasFit
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Loads a .GFF file into the form. When AutoOpen is set the dialog is skipped and
    ''' strGasFitFilename must already hold the path; otherwise a cancelled dialog returns before
    ''' anything, including the title, changes.
    ''' </summary>
    Private Sub KryptonButton2_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton2.Click
        If Not AutoOpen Then
            With OpenFileDialog1
                .FileName = ""
                ' strWorkDirectory is updated whenever a loaded dataset path exists, so the dialog
                ' opens where the last dataset lives; when it is empty a fixed folder under My
                ' Documents is used instead.
                If strWorkDirectory <> "" Then
                    .InitialDirectory = strWorkDirectory
                Else
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\JALNOVIO\Gasfit Files\"
                End If
                .Filter = "GasFit files (*.GFF)|*.GFF|All files (*.*)|*.*"
                .CheckFileExists = True
                If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End With

            ' Only the dialog path is stored here; the title and the load below both read
            ' strGasFitFilename, so in AutoOpen mode the caller must have set it beforehand.
            strGasFitFilename = OpenFileDialog1.FileName
        End If

        ' The title is set before the file is read, so it names the file even if loading fails
        ' below. For example version 2.1.5 and file run1.GFF give 'GasFit 2.1.5 - run1'.
        Me.Text = String.Format("GasFit {0}.{1}.{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build) & " - " & Path.GetFileNameWithoutExtension(strGasFitFilename)

        Try
            Dim doc As XmlDocument = New XmlDocument()
            ' With no resolver, the document does not fetch external resources such as DTDs or
            ' entities that the file refers to.
            doc.XmlResolver = Nothing
            doc.Load(strGasFitFilename)
            ' Walks the top-level nodes; the XML declaration's node name is 'xml', so only a root
            ' element named Info, in any letter case, is read. A file without such a root loads
            ' nothing and reports no error.
            For Each node As XmlNode In doc.ChildNodes
                If node.Name.ToUpper = "INFO" Then
                    Dim strIn As String
                    Dim key As String

                    ' Each child is one setting. Keys not listed below are ignored, and settings
                    ' absent from the file leave their controls as they were, so values from an
                    ' earlier load can survive.
                    For Each child As XmlNode In node.ChildNodes

                        key = child.Name
                        strIn = child.InnerText
                        ' The upper-cased name is compared, so the save's mixed-case names such as
                        ' 'Dataset_filename' match 'DATASET_FILENAME'. If a key repeats, the later
                        ' element wins.
                        Select Case key.ToUpper
                            Case "DATASET_FILENAME"
                                ' A dataset path that no longer exists is shown in red, and kept
                                ' as it is so that a later save writes it back unchanged.
                                ' strWorkDirectory keeps its previous value in that case.
                                If File.Exists(strIn) Then
                                    KryptonTextBox1.ResetForeColor()
                                    KryptonTextBox1.Text = strIn
                                    strWorkDirectory = Path.GetDirectoryName(KryptonTextBox1.Text)
                                    strFilename = KryptonTextBox1.Text
                                Else
                                    KryptonTextBox1.Text = strIn
                                    KryptonTextBox1.ForeColor = Color.Red
                                End If
                            Case "PARM_FILENAME"
                                ' Same rule as the dataset path, but only strParmsFilename is
                                ' updated, never strWorkDirectory.
                                If File.Exists(strIn) Then
                                    KryptonTextBox2.ResetForeColor()
                                    KryptonTextBox2.Text = strIn
                                    strParmsFilename = KryptonTextBox2.Text
                                Else
                                    KryptonTextBox2.Text = strIn
                                    KryptonTextBox2.ForeColor = Color.Red
                                End If
                            Case "READ_SETUP"
                                ' CBool accepts the 'True'/'False' text the save writes; any other
                                ' text throws, the Catch below reports it, the remaining settings
                                ' are skipped, and those already read stay applied.
                                KryptonCheckBox1.Checked = CBool(strIn)
                            Case "CREATE_PARMS"
                                KryptonCheckBox2.Checked = CBool(strIn)
                            Case "USE_CMD"
                                KryptonCheckBox3.Checked = CBool(strIn)
                            Case "GAUSS_NEWTON"
                                KryptonRadioButton1.Checked = CBool(strIn)
                            Case "PORT"
                                KryptonRadioButton2.Checked = CBool(strIn)
                            Case "PLINEAR"
                                KryptonRadioButton3.Checked = CBool(strIn)
                            Case "CSV"
                                KryptonRadioButton6.Checked = CBool(strIn)
                            Case "CSV2"
                                KryptonRadioButton5.Checked = CBool(strIn)
                            Case "TABLE"
                                KryptonRadioButton4.Checked = CBool(strIn)
                            Case "PNG"
                                KryptonRadioButton9.Checked = CBool(strIn)
                            Case "JPEG"
                                KryptonRadioButton8.Checked = CBool(strIn)
                            Case "BMP"
                                KryptonRadioButton7.Checked = CBool(strIn)
                            Case "TIFF"
                                KryptonRadioButton10.Checked = CBool(strIn)
                            Case "GPHSIZE"
                                ' CDec parses with the current culture, as ToString wrote it on
                                ' save, so a file saved under a culture with another decimal
                                ' separator may fail or misread. A value outside the control's
                                ' Minimum to Maximum range throws and ends the load like a bad
                                ' Boolean.
                                KryptonNumericUpDown2.Value = CDec(strIn)
                            Case "INITIAL_PROFILE"
                                KryptonTextBox3.Text = strIn
                            Case "FINAL_PROFILE"
                                KryptonTextBox4.Text = strIn
                            Case "EXCLUDE_PROFILE"
                                KryptonTextBox5.Text = strIn
                            Case "GNG1_N"
                                KryptonTextBox6.Text = strIn
                            Case "NO_FITTING"
                                KryptonCheckBox4.Checked = CBool(strIn)
                            Case "SMART_SEARCH"
                                KryptonCheckBox5.Checked = CBool(strIn)
                            Case "TIME_HH_MM_SS"
                                KryptonCheckBox6.Checked = CBool(strIn)
                            Case "SCALE_SSE"
                                KryptonCheckBox8.Checked = CBool(strIn)
                            Case "ANKOM"
                                KryptonCheckBox7.Checked = CBool(strIn)
                            Case "POLYNOMIAL"
                                KryptonCheckBox9.Checked = CBool(strIn)
                            Case "PLOT_PROFILES"
                                KryptonCheckBox10.Checked = CBool(strIn)
                            Case "PLOT_FRACTIONAL_RATES"
                                KryptonCheckBox11.Checked = CBool(strIn)
                            Case "PLOT_SELECTED_MODEL"
                                KryptonCheckBox12.Checked = CBool(strIn)
                            Case "PLOT_PROFILE_SSE"
                                KryptonCheckBox13.Checked = CBool(strIn)
                            Case "SAVE_RESULTS"
                                KryptonCheckBox14.Checked = CBool(strIn)
                            Case "SHOW_STATS"
                                KryptonCheckBox15.Checked = CBool(strIn)
                            Case "R_ENGINE"
                                ' Unlike the dataset and parameter paths, a missing R engine path
                                ' is dropped silently: the combo box keeps its current text and
                                ' nothing is marked in red.
                                If File.Exists(strIn) Then
                                    KryptonComboBox1.Text = strIn
                                End If
                            Case "LOG_UPDATE"
                                KryptonNumericUpDown1.Value = CDec(strIn)
                            Case "R_SCRIPTS"
                                ' Same silent rule as R_ENGINE: a scripts path that no longer
                                ' exists leaves the combo box unchanged.
                                If File.Exists(strIn) Then
                                    KryptonComboBox2.Text = strIn
                                End If
                            Case "EXCLUDE_PROFILES_CHECKBOX"
                                KryptonCheckBox16.Checked = CBool(strIn)
                        End Select
                    Next
                End If
            Next
        Catch ex As Exception
            ' Any failure, in reading the XML or converting a value, lands here; the form keeps
            ' whatever settings were applied before the failing element.
            MessageBox.Show("The following error(s) occurred:" & NewLine & NewLine & ex.Message, "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every setting shown on the form to a .GFF file in the layout KryptonButton2_Click
    ''' reads back.
    ''' </summary>
    Private Sub KryptonButton5_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton5.Click
        ' Stays 0 when no file exists yet, which is none of Yes, No or Cancel, so the check below
        ' then relies on File.Exists alone.
        Dim intOverwrite As Integer

        If File.Exists(strGasFitFilename) Then
            intOverwrite = MessageBox.Show("File '" & strGasFitFilename & "' already exists. Overwrite?", "GasFit System", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' Yes overwrites strGasFitFilename in place without any dialog; No goes on to the save
            ' dialog to pick another name; Cancel stops before anything is written.
            If intOverwrite = DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        ' Skipped only when the answer was Yes. An empty strGasFitFilename also takes this branch,
        ' since File.Exists reports False for an empty path.
        If Not File.Exists(strGasFitFilename) Or intOverwrite = DialogResult.No Then
            With SaveFileDialog1
                .FileName = ""
                ' Folder preference: strWorkDirectory, then the current file's folder, then the
                ' application's own folder.
                If strWorkDirectory <> "" Then
                    .InitialDirectory = strWorkDirectory
                ElseIf File.Exists(strGasFitFilename) Then
                    .InitialDirectory = Path.GetDirectoryName(strGasFitFilename)
                Else
                    .InitialDirectory = My.Application.Info.DirectoryPath
                End If
                .Filter = "GasFit files (*.GFF)|*.GFF|All files (*.*)|*.*"
                .OverwritePrompt = True
                .CheckPathExists = True
                If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End With

            ' The chosen name becomes the current file, so the next save in this session offers it
            ' for overwrite first.
            strGasFitFilename = SaveFileDialog1.FileName

            Me.Text = String.Format("GasFit {0}.{1}.{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build) & " - " & Path.GetFileNameWithoutExtension(strGasFitFilename)
        End If

        ' The whole document is built in memory from the controls; the disk is touched only by
        ' doc.Save at the end.
        Dim doc As XmlDocument = New XmlDocument()    'Create instance of an xml document

        ' Create the xml declaration at the head of the document
        Dim xmldecl As XmlDeclaration = doc.CreateXmlDeclaration("1.0", Nothing, String.Empty)

        ' Add the declaration to the head of the file
        doc.InsertBefore(xmldecl, doc.DocumentElement)

        ' Create a system element that can be used to hold information
        Dim xmlelem = doc.CreateElement("Info")

        ' The document had no root when the declaration went in, so it was simply appended; Info
        ' is placed after it and becomes the root element the loader looks for.
        doc.InsertAfter(xmlelem, xmldecl)

        ' Create an XmlElement.
        Dim child = doc.CreateElement("Dataset_filename")
        ' Elements are written in the same order the loader's cases list them, and the loader
        ' applies them in file order.
        child.InnerText = KryptonTextBox1.Text
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Parm_filename")
        child.InnerText = KryptonTextBox2.Text
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Read_setup")
        ' Assigning a Boolean to InnerText converts it to 'True' or 'False', the text CBool reads
        ' back on load.
        child.InnerText = KryptonCheckBox1.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Create_parms")
        child.InnerText = KryptonCheckBox2.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Use_CMD")
        child.InnerText = KryptonCheckBox3.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Gauss_Newton")
        child.InnerText = KryptonRadioButton1.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Port")
        child.InnerText = KryptonRadioButton2.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Plinear")
        child.InnerText = KryptonRadioButton3.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("CSV")
        child.InnerText = KryptonRadioButton6.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("CSV2")
        child.InnerText = KryptonRadioButton5.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Table")
        child.InnerText = KryptonRadioButton4.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("PNG")
        child.InnerText = KryptonRadioButton9.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("JPEG")
        child.InnerText = KryptonRadioButton8.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("BMP")
        child.InnerText = KryptonRadioButton7.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("TIFF")
        child.InnerText = KryptonRadioButton10.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("GPHSIZE")
        ' Decimal.ToString uses the current culture, which matches the CDec read on load only when
        ' both run under the same culture settings.
        child.InnerText = KryptonNumericUpDown2.Value.ToString
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Initial_profile")
        child.InnerText = KryptonTextBox3.Text
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Final_profile")
        child.InnerText = KryptonTextBox4.Text
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Exclude_profile")
        child.InnerText = KryptonTextBox5.Text
        xmlelem.AppendChild(child)

        child = doc.CreateElement("GnG1_n")
        child.InnerText = KryptonTextBox6.Text
        xmlelem.AppendChild(child)

        child = doc.CreateElement("No_fitting")
        child.InnerText = KryptonCheckBox4.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Smart_search")
        child.InnerText = KryptonCheckBox5.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Time_HH_MM_SS")
        child.InnerText = KryptonCheckBox6.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Scale_SSE")
        child.InnerText = KryptonCheckBox8.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Ankom")
        child.InnerText = KryptonCheckBox7.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Polynomial")
        child.InnerText = KryptonCheckBox9.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Plot_profiles")
        child.InnerText = KryptonCheckBox10.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Plot_fractional_rates")
        child.InnerText = KryptonCheckBox11.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Plot_selected_model")
        child.InnerText = KryptonCheckBox12.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Plot_profile_SSE")
        child.InnerText = KryptonCheckBox13.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Save_results")
        child.InnerText = KryptonCheckBox14.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Show_stats")
        child.InnerText = KryptonCheckBox15.Checked
        xmlelem.AppendChild(child)

        child = doc.CreateElement("R_engine")
        ' The combo text is saved whatever it holds, but the loader restores it only if that file
        ' still exists.
        child.InnerText = KryptonComboBox1.Text
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Log_update")
        child.InnerText = KryptonNumericUpDown1.Value.ToString
        xmlelem.AppendChild(child)

        child = doc.CreateElement("R_scripts")
        child.InnerText = KryptonComboBox2.Text
        xmlelem.AppendChild(child)

        child = doc.CreateElement("Exclude_Profiles_CheckBox")
        child.InnerText = KryptonCheckBox16.Checked
        xmlelem.AppendChild(child)

        Try
            ' Save writes the declaration and Info root to the path, replacing any existing file.
            ' An error, such as a missing folder or a read-only file, is only reported;
            ' strGasFitFilename and the title keep the new name anyway.
            doc.Save(strGasFitFilename)
        Catch ex As Exception
            MessageBox.Show("The following error(s) occurred:" & NewLine & NewLine & ex.Message, "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

End Class
