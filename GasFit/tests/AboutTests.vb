Imports System.Net
Imports System.Threading
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' The About box's Update and Register buttons, with the update address set to a local HTTP server
''' on 127.0.0.1 that serves update.txt and gasfit_setup.zip in 1 KB pieces.
''' </summary>
Public Class AboutTests
    Implements IDisposable

    Private ReadOnly objListener As New HttpListener
    Private ReadOnly strUrl As String
    Private ReadOnly bytSetup As Byte()
    Private ReadOnly bytSetupExe(200000) As Byte
    Private ReadOnly strDesktopFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "gasfit_setup_9-0-0-0.zip")
    Private strUpdate As String = "other,9.0;gasfit,1.0.0.0;"
    Private ReadOnly frm As New frmAbout

    Public Sub New()
        Dim objPort As New Sockets.TcpListener(IPAddress.Loopback, 0)
        objPort.Start()
        strUrl = "http://127.0.0.1:" & CType(objPort.LocalEndpoint, IPEndPoint).Port & "/"
        objPort.Stop()
        objListener.Prefixes.Add(strUrl)
        objListener.Start()
        Dim objServer As New Thread(AddressOf Serve) With {.IsBackground = True}
        objServer.Start()

        Call New Random(1).NextBytes(bytSetupExe)
        Using objMemory As New MemoryStream
            Using objZip As New ZipOutputStream(objMemory)
                objZip.PutNextEntry(New ZipEntry("readme.txt"))
                objZip.PutNextEntry(New ZipEntry("gasfit_setup.exe"))
                objZip.Write(bytSetupExe, 0, bytSetupExe.Length)
            End Using
            bytSetup = objMemory.ToArray
        End Using

        Directory.CreateDirectory(Path.GetDirectoryName(strDesktopFile))
        My.MySettings.Default("UpdateUrl") = strUrl
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each objForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            objForm.Dispose()
        Next
        objListener.Close()
        File.Delete(strDesktopFile)
    End Sub

    Private Sub Serve()
        Do
            Dim objContext As HttpListenerContext
            Try
                objContext = objListener.GetContext()
            Catch
                Exit Sub
            End Try
            Try
                Dim bytBody As Byte() = If(objContext.Request.Url.AbsolutePath = "/update.txt", Text.Encoding.ASCII.GetBytes(strUpdate), bytSetup)
                objContext.Response.ContentLength64 = bytBody.Length
                For i As Integer = 0 To bytBody.Length - 1 Step 1024
                    objContext.Response.OutputStream.Write(bytBody, i, Math.Min(1024, bytBody.Length - i))
                    Thread.Sleep(5)
                Next
                objContext.Response.Close()
            Catch
            End Try
        Loop
    End Sub

    Private Shared Function ProgressForm() As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "frmWebUpdate")
    End Function

    <Fact>
    Public Sub UpdateSaysTheCurrentVersionIsTheLatest()
        Assert.Equal("Version 1.0.0.0", frm.KryptonLabel3.Text)
        Using objBoxes As New MessageBoxes()
            frm.KryptonButton5.PerformClick()
            Assert.Equal({"The current version is the latest version"}, objBoxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateDownloadsWithProgressSavesTheFileAndExtractsTheSetup()
        strUpdate = "gasfit,9.0.0.0;"
        Dim lstProgress As New List(Of String)
        Using objBoxes As New MessageBoxes(DialogResult.Yes, DialogResult.No)
            objBoxes.OnTick = Sub()
                                  If ProgressForm() IsNot Nothing Then lstProgress.Add(String.Join("|", ProgressForm.Controls.OfType(Of Label).Select(Function(l) l.Text)))
                              End Sub
            frm.KryptonButton5.PerformClick()
            Assert.Equal({"Do you want to download and install the latest version?",
                          "The download was successful and the installation will start soon. Do you want to close this instance?"}, objBoxes.Texts)
        End Using
        Assert.StartsWith("GasFit System|Current version: 1.0.0.0|New version: 9.0.0.0|", lstProgress.First)
        Assert.Contains(lstProgress, Function(s) Text.RegularExpressions.Regex.IsMatch(s, "\|[0-9.,]+KB of [0-9.,]+KB downloaded$"))
        Assert.Null(ProgressForm)
        Assert.Equal(bytSetup, File.ReadAllBytes(strDesktopFile))
        Assert.Equal(bytSetupExe, File.ReadAllBytes(Path.Combine(Path.GetTempPath(), "gasfit_setup.exe")))
    End Sub

    <Fact>
    Public Sub UpdateCancelStopsTheDownload()
        strUpdate = "gasfit,1.0.0.1;"
        Using objBoxes As New MessageBoxes(DialogResult.Yes)
            objBoxes.OnTick = Sub()
                                  If ProgressForm() IsNot Nothing Then ProgressForm.Controls.OfType(Of Button).Single.PerformClick()
                              End Sub
            frm.KryptonButton5.PerformClick()
            Assert.Equal("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine & "User cancelled download.", objBoxes.Texts.Last)
        End Using
        Assert.Null(ProgressForm)
        Assert.False(File.Exists(Path.Combine(Path.GetDirectoryName(strDesktopFile), "gasfit_setup_1-0-0-1.zip")))
    End Sub

    <Fact>
    Public Sub UpdateShowsTheErrorWhenTheServerIsUnreachable()
        My.MySettings.Default("UpdateUrl") = "http://127.0.0.1:1/"
        Using objBoxes As New MessageBoxes()
            frm.KryptonButton5.PerformClick()
            Assert.StartsWith("The following error(s) occurred:" & Environment.NewLine & Environment.NewLine, objBoxes.Texts.Single)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterIsRefused()
        Using objBoxes As New MessageBoxes()
            frm.KryptonButton4.PerformClick()
            Application.DoEvents()
            Assert.Empty(objBoxes.Texts)
        End Using
    End Sub
End Class
