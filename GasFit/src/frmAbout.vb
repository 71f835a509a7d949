Imports System.IO
Public Class frmAbout

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles Me.Load

        KryptonLabel3.Text = String.Format(KryptonLabel3.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
        KryptonLabel4.Text = My.Application.Info.Copyright
        TextBox1.Text = My.Application.Info.Trademark

    End Sub

    Private Sub KryptonButton3_Click(sender As Object, e As EventArgs) Handles KryptonButton3.Click
        Try
            Process.Start("https://www.vendorsite.example/gasfit.html")
        Catch ex As Exception
            MessageBox.Show("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine & ex.Message, "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles KryptonButton1.Click
        Try
            If File.Exists(System.Environment.SystemDirectory & "\msinfo32.exe") Then
                Shell(System.Environment.SystemDirectory & "\msinfo32.exe", AppWinStyle.NormalFocus)
            End If
        Catch ex As Exception
            MessageBox.Show("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine & ex.Message, "GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub KryptonButton4_Click(sender As Object, e As EventArgs) Handles KryptonButton4.Click
        Dim _clsReg As New CryptoRegLib.clsReg

        _clsReg.MaxAttempt = 5
        _clsReg.ProtectionType = 1   '1 = evaluation version, 2 = evaluation days, 3 = evaluation until date
        _clsReg.Protectionvalue = "0" 'evaluation version value, evaluation days value
        _clsReg.LinkRegistration = "https://www.vendorsite.example/gasfit.html"
        _clsReg.Pathname = My.Application.Info.DirectoryPath
        _clsReg.RegAppName = "CiaLOT5"
        _clsReg.RegSectionName = "Registration"
        _clsReg.Passwordcode = CInt("0000")
        _clsReg.ApplicationName = "GasFit System"
        _clsReg.ModelName = "Gasfit"
        _clsReg.RegisterNow = True

        If (_clsReg.CheckReg = True) Then

            If _clsReg.Protectionvalue = "" Then
                _clsReg.ShowReg()
            Else
                Select Case CInt(_clsReg.ProtectionType)
                    'evaluation version
                    Case 1
                        MessageBox.Show("Evaluations left: " & _clsReg.Protectionvalue, "Registration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case 2
                        'evaluation days
                        MessageBox.Show("Evaluations days left: " & _clsReg.Protectionvalue, "Registration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case 3
                        'evaluation until date
                        MessageBox.Show("Evaluation until: " & _clsReg.Protectionvalue, "Registration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Else
                        MessageBox.Show("Registration failed", "Registration", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
            End If

        End If

    End Sub

    Private Sub KryptonButton2_Click(sender As Object, e As EventArgs) Handles KryptonButton2.Click
        Me.Close()
    End Sub

    Private Sub KryptonButton5_Click(sender As Object, e As EventArgs) Handles KryptonButton5.Click
        Dim blnAvailable As Boolean
        Dim Update As New WebUpdate.clsWebUpdate

        Update.uri = My.Settings.UpdateUrl
        Update.updatefile = "update.txt"
        Update.setupfilename = "gasfit_setup.zip"
        Update.appname = "gasfit"
        Update.appdescription = "GasFit System"
        Update.appmajor = My.Application.Info.Version.Major
        Update.appminor = My.Application.Info.Version.Minor
        Update.appbuild = My.Application.Info.Version.Build
        Update.apprevision = My.Application.Info.Version.Revision
        Update.downloadit = False
        Update.savedownloadedfile = True
        Update.installit = True
        Update.runfilename = "gasfit_setup.exe"

        blnAvailable = Update.CheckUpdate

        If Update.blnError = True Then
            MessageBox.Show("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine & Update.strErrorMsg, "Update GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If blnAvailable = False Then
                MessageBox.Show("The current version is the latest version", "Update GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If MessageBox.Show("Do you want to download and install the latest version?", "Update GasFit System", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    blnAvailable = False

                    blnAvailable = Update.DownloadUpdate_Progress

                    If blnAvailable = False Then
                        If Update.blnError = True Then
                            MessageBox.Show("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine & Update.strErrorMsg, "Update GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Else
                            MessageBox.Show("The download and installation failed", "Update GasFit System", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        If MessageBox.Show("The download was successful and the installation will start soon. Do you want to close this instance?", "Update GasFit System", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            End
                        End If
                    End If

                End If
            End If

        End If

        Update = Nothing

    End Sub

End Class
