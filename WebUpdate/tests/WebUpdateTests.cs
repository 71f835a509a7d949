using System;
using System.Globalization;
using System.IO;
using System.Threading;
using ICSharpCode.SharpZipLib.Zip;
using WebUpdate;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// clsWebUpdate's checks, download, extraction and sizes, with the update folder given as a file:// address.
/// </summary>
public class WebUpdateTests : IDisposable {
    private readonly string dir = Path.Combine(Path.GetTempPath(), "webupdate-tests-" + Guid.NewGuid().ToString("N"));

    public WebUpdateTests() {
        Directory.CreateDirectory(dir);
    }

    public void Dispose() {
        Directory.Delete(dir, true);
    }

    private clsWebUpdate Update(string updatetext, int major, int minor, int build, int revision) {
        File.WriteAllText(Path.Combine(dir, "update.txt"), updatetext);
        return new clsWebUpdate { uri = new Uri(dir + "/").AbsoluteUri, updatefile = "update.txt", setupfilename = "app_setup.zip",
            appname = "App", appdescription = "App System", appmajor = major, appminor = minor, appbuild = build, apprevision = revision };
    }

    private string Zip(string name, params string[] entries) {
        string zipfile = Path.Combine(dir, name);
        using (ZipOutputStream zip = new ZipOutputStream(File.Create(zipfile))) {
            foreach (string entry in entries) {
                zip.PutNextEntry(new ZipEntry(entry));
                byte[] data = System.Text.Encoding.ASCII.GetBytes("data of " + entry);
                zip.Write(data, 0, data.Length);
            }
        }
        return zipfile;
    }

    [Theory]
    [InlineData("app,2.0.0.0;", true)]
    [InlineData("app,1.3.0.0;", true)]
    [InlineData("app,1.2.4.0;", true)]
    [InlineData("app,1.2.3.5;", true)]
    [InlineData("app,1.2.3.4;", false)]
    [InlineData("app,1.1.9.9;", false)]
    [InlineData("app,0.9;", false)]
    [InlineData("other,9.0.0.0;app,1.2.3.4;", false)]
    [InlineData("other,1.0;", false)]
    public void CheckUpdateComparesTheNamedAppsVersion(string updatetext, bool available) {
        clsWebUpdate update = Update(updatetext, 1, 2, 3, 4);
        Assert.Equal(available, update.CheckUpdate());
        Assert.Equal(false, update.blnError);
    }

    [Fact]
    public void CheckUpdateDownloadsWithProgressWhenAsked() {
        string zipfile = Zip("app_setup.zip", "app_setup.exe");
        clsWebUpdate update = Update("app,1.2.0.0;", 1, 0, 0, 0);
        update.downloadit = true;
        Assert.True(update.CheckUpdate());
        Assert.Equal(false, update.blnError);
        Assert.Equal("app_setup_1-2-0-0.zip", Path.GetFileName((string)update.downloadedfile));
        Assert.Equal(File.ReadAllBytes(zipfile), File.ReadAllBytes((string)update.downloadedfile));
        File.Delete((string)update.downloadedfile);
        Assert.True(update.DownloadUpdate());
    }

    [Fact]
    public void UnreachableAddressGivesTheErrors() {
        clsWebUpdate update = new clsWebUpdate { uri = new Uri(dir + "/missing/").AbsoluteUri, updatefile = "update.txt", setupfilename = "app_setup.zip", appname = "App" };
        Assert.False(update.CheckUpdate());
        Assert.False(update.DownloadUpdate());
        Assert.Equal(true, update.blnError);
        Assert.Equal(2, ((string)update.strErrorMsg).Split(new[] { Environment.NewLine }, StringSplitOptions.None).Length);
    }

    [Fact]
    public void ExtractArchiveReturnsTheSetupAndRefusesEntriesOutsideItsFolder() {
        clsWebUpdate update = new clsWebUpdate();
        string extractdir = Path.Combine(dir, "out");
        Assert.Equal(Path.Combine(extractdir, "sub", "app_setup.exe"), update.ExtractArchive(Zip("good.zip", "readme.txt", "sub/app_setup.exe"), extractdir));
        Assert.Equal("data of readme.txt", File.ReadAllText(Path.Combine(extractdir, "readme.txt")));
        Assert.Equal(false, update.blnError);

        Assert.Equal("", update.ExtractArchive(Zip("evil.zip", "../evil_setup.txt"), extractdir));
        Assert.Equal(true, update.blnError);
        Assert.Contains("outside", (string)update.strErrorMsg);
        Assert.False(File.Exists(Path.Combine(dir, "evil_setup.txt")));
    }

    [Fact]
    public void FormatFileSizeChoosesTheUnit() {
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture;
        clsWebUpdate update = new clsWebUpdate();
        Assert.Equal("512 bytes", update.FormatFileSize(512));
        Assert.Equal("2.00KB", update.FormatFileSize(2048));
        Assert.Equal("0.98MB", update.FormatFileSize(1024000));
        Assert.Equal("1.00GB", update.FormatFileSize(1073741824));
    }
}
