namespace WebUpdate {
    using ICSharpCode.SharpZipLib.Zip;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Diagnostics;
    using System.IO;
    using System.Net;
    using System.Windows.Forms;
    
    public class clsWebUpdate {
        private bool _blnError;
        
        private string _strErrorMsg;
        
        private string _uri;
        
        private string _updatefile;
        
        private string _setupfilename;
        
        private string _runfilename;
        
        private string _appname;
        
        private string _appdescription;
        
        private int _appmajor;
        
        private int _appminor;
        
        private int _appbuild;
        
        private int _apprevision;
        
        private string _downloadedfile;
        
        private bool _downloadit;
        
        private bool _installit;
        
        private bool _savedownloadedfile;
        
        private int webappmajor;
        
        private int webappminor;
        
        private int webappbuild;
        
        private int webapprevision;
        
        private string tempfilename;
        
        public clsWebUpdate() {
            this._blnError = false;
            this._strErrorMsg = "";
            this._uri = "";
            this._updatefile = "";
            this._setupfilename = "";
            this._runfilename = "";
            this._appname = "";
            this._appdescription = "";
            this._appmajor = 0;
            this._appminor = 0;
            this._appbuild = 0;
            this._apprevision = 0;
            this._downloadedfile = "";
            this._downloadit = false;
            this._installit = false;
            this._savedownloadedfile = false;
            this.webappmajor = 0;
            this.webappminor = 0;
            this.webappbuild = 0;
            this.webapprevision = 0;
            this.tempfilename = "";
        }
        
        public object blnError {
            get {
                return _blnError;
            }
            set {
                _blnError = Conversions.ToBoolean(value);
            }
        }
        
        public object strErrorMsg {
            get {
                return _strErrorMsg;
            }
            set {
                _strErrorMsg = Conversions.ToString(value);
            }
        }
        
        public object uri {
            get {
                return _uri;
            }
            set {
                _uri = Conversions.ToString(value);
            }
        }
        
        public object updatefile {
            get {
                return _updatefile;
            }
            set {
                _updatefile = Conversions.ToString(value);
            }
        }
        
        public object setupfilename {
            get {
                return _setupfilename;
            }
            set {
                _setupfilename = Conversions.ToString(value);
            }
        }
        
        public object runfilename {
            get {
                return _runfilename;
            }
            set {
                _runfilename = Conversions.ToString(value);
            }
        }
        
        public object appname {
            get {
                return _appname;
            }
            set {
                _appname = Conversions.ToString(value);
            }
        }
        
        public object appdescription {
            get {
                return _appdescription;
            }
            set {
                _appdescription = Conversions.ToString(value);
            }
        }
        
        public object appmajor {
            get {
                return _appmajor;
            }
            set {
                _appmajor = Conversions.ToInteger(value);
            }
        }
        
        public object appminor {
            get {
                return _appminor;
            }
            set {
                _appminor = Conversions.ToInteger(value);
            }
        }
        
        public object appbuild {
            get {
                return _appbuild;
            }
            set {
                _appbuild = Conversions.ToInteger(value);
            }
        }
        
        public object apprevision {
            get {
                return _apprevision;
            }
            set {
                _apprevision = Conversions.ToInteger(value);
            }
        }
        
        public object downloadedfile {
            get {
                return _downloadedfile;
            }
            set {
                _downloadedfile = Conversions.ToString(value);
            }
        }
        
        public object installit {
            get {
                return _installit;
            }
            set {
                _installit = Conversions.ToBoolean(value);
            }
        }
        
        public object downloadit {
            get {
                return _downloadit;
            }
            set {
                _downloadit = Conversions.ToBoolean(value);
            }
        }
        
        public object savedownloadedfile {
            get {
                return _savedownloadedfile;
            }
            set {
                _savedownloadedfile = Conversions.ToBoolean(value);
            }
        }
        
        public bool CheckUpdate() {
            bool returnValue = false;
            try {
                WebClient CheckUpdateClient = new WebClient();
                StreamReader CheckUpdateStream = new StreamReader(CheckUpdateClient.OpenRead((this._uri + this._updatefile)));
                string CheckUpdateText = CheckUpdateStream.ReadToEnd();
                CheckUpdateStream.Close();
                if ((CheckUpdateText != "")) {
                    string[] updatestringarray = Strings.Split(CheckUpdateText, ";");
                    int updatearrayi = 0;
                    do {
                        if (string.IsNullOrEmpty(this._appname)) {
                            break;
                        }
                        if (updatestringarray[updatearrayi].ToLower().Contains(this._appname.ToLower())) {
                            string[] linestringarray = Strings.Split(updatestringarray[updatearrayi], ",");
                            string[] vers = Strings.Split(linestringarray[1], ".");
                            if ((vers.Length >= 1)) {
                                if ((vers[0] != "")) {
                                    this.webappmajor = checked((int)Math.Round(Convert.ToSingle(vers[0])));
                                }
                            }
                            if ((vers.Length >= 2)) {
                                if ((vers[1] != "")) {
                                    this.webappminor = checked((int)Math.Round(Convert.ToSingle(vers[1])));
                                }
                            }
                            if ((vers.Length >= 3)) {
                                if ((vers[2] != "")) {
                                    this.webappbuild = checked((int)Math.Round(Convert.ToSingle(vers[2])));
                                }
                            }
                            if ((vers.Length >= 4)) {
                                if ((vers[3] != "")) {
                                    this.webapprevision = checked((int)Math.Round(Convert.ToSingle(vers[3])));
                                }
                            }
                            if ((this.webappmajor > this._appmajor)) {
                                returnValue = true;
                                break;
                            }
                            if (((this.webappmajor == this._appmajor) 
                                        && (this.webappminor > this._appminor))) {
                                returnValue = true;
                            }
                            else {
                                if (((this.webappmajor == this._appmajor) 
                                            && ((this.webappminor == this._appminor) 
                                            && (this.webappbuild > this._appbuild)))) {
                                    returnValue = true;
                                }
                                else {
                                    if (((this.webappmajor == this._appmajor) 
                                                && ((this.webappminor == this._appminor) 
                                                && ((this.webappbuild == this._appbuild) 
                                                && (this.webapprevision > this._apprevision))))) {
                                        returnValue = true;
                                    }
                                }
                            }
                            break;
                        }
                        updatearrayi++;
                    }
                    while ((updatearrayi < updatestringarray.Length));
                }
            }
            catch (Exception ex) {
                returnValue = false;
                this._blnError = true;
                if ((this._strErrorMsg.Length > 0)) {
                    this._strErrorMsg = (this._strErrorMsg + (Environment.NewLine + ex.Message));
                }
                else {
                    this._strErrorMsg = ex.Message;
                }
            }
            if (((returnValue && this._downloadit) 
                        && (this._blnError == false))) {
                this.DownloadUpdate_Progress();
            }
            return returnValue;
        }
        
        public bool DownloadUpdate() {
            bool returnValue = false;
            try {
                WebClient DownloadUpdateClient = new WebClient();
                tempfilename = My.MyProject.Computer.FileSystem.GetTempFileName();
                tempfilename = (Path.GetFullPath(tempfilename) + "autoupdate.exe");
                DownloadUpdateClient.DownloadFile((this._uri + this._setupfilename), tempfilename);
                returnValue = true;
            }
            catch (Exception ex) {
                returnValue = false;
                this._blnError = true;
                if ((this._strErrorMsg.Length > 0)) {
                    this._strErrorMsg = (this._strErrorMsg + (Environment.NewLine + ex.Message));
                }
                else {
                    this._strErrorMsg = ex.Message;
                }
            }
            return returnValue;
        }
        
        public bool DownloadUpdate_Progress() {
            byte[] buffer = new byte[1025];
            int bytesRead;
            int bytesCount = 0;
            bool returnValue = false;
            frmWebUpdate frm = new frmWebUpdate();
            FileStream outputStream = null;

            frm.Label1.Text = this._appdescription;
            frm.Label2.Text = string.Format(frm.Label2.Text, this._appmajor.ToString(), this._appminor.ToString(), this._appbuild.ToString(), this._apprevision.ToString());
            frm.Label3.Text = string.Format(frm.Label3.Text, this.webappmajor.ToString(), this.webappminor.ToString(), this.webappbuild.ToString(), this.webapprevision.ToString());
            frm.Show();
            frm.Refresh();
            returnValue = false;
            try {
                tempfilename = My.MyProject.Computer.FileSystem.GetTempFileName();
                this.tempfilename = (Path.GetDirectoryName(tempfilename) + ("\\" + (Path.GetFileNameWithoutExtension(this._setupfilename) + ("_" + (Convert.ToInt16(this.webappmajor) + ("-" + (Convert.ToInt16(this.webappminor) + ("-" + (Convert.ToInt16(this.webappbuild) + ("-" + (Convert.ToInt16(this.webapprevision) + Path.GetExtension(this._setupfilename))))))))))));
                outputStream = new FileStream(tempfilename, FileMode.Create, FileAccess.Write);
                
                WebRequest req = WebRequest.Create((this._uri + this._setupfilename));
                WebResponse resp = req.GetResponse();
                this.FileDownloadSizeObtained(resp.ContentLength, ref frm);
                Stream dataStreamRead = resp.GetResponseStream();
                do {
                    bytesRead = dataStreamRead.Read(buffer, 0, 1024);
                    outputStream.Write(buffer, 0, bytesRead);
                    bytesCount = checked(bytesCount + bytesRead);
                    if (resp.ContentLength < bytesCount) {
                        this.AmountDownloadedChanged(resp.ContentLength, frm);
                    } else {
                        this.AmountDownloadedChanged(bytesCount, frm);
                    }
                    if ((frm.KryptonButton1.Text == "Canceling...")) {
                        throw new ArgumentException("User cancelled download.");
                    }
                    Application.DoEvents();
                }
                while (bytesRead > 0);
                dataStreamRead.Close();
                dataStreamRead = null;
                resp.Close();
                resp = null;
                outputStream.Close();
                outputStream = null;
                frm.Close();
                frm = null;
                returnValue = true;
                if (this._savedownloadedfile) {
                    this._downloadedfile = (My.MyProject.Computer.FileSystem.SpecialDirectories.Desktop + ("\\" + Path.GetFileName(tempfilename)));
                    if (File.Exists(this._downloadedfile)) {
                        File.Delete(this._downloadedfile);
                    }
                    File.Move(tempfilename, this._downloadedfile);
                }
                else {
                    this._downloadedfile = tempfilename;
                }
                if (this._installit) {
                    this.InstallUpdate();
                }
            }
            catch (Exception ex) {
                if ((outputStream != null)) {
                    outputStream.Close();
                    outputStream = null;
                }
                if (frm != null) {
                    frm.Close();
                    frm = null;
                }
                returnValue = false;
                this._blnError = true;
                if ((this._strErrorMsg.Length > 0)) {
                    this._strErrorMsg = (this._strErrorMsg + (Environment.NewLine + ex.Message));
                }
                else {
                    this._strErrorMsg = ex.Message;
                }
            }
            return returnValue;
        }

        public bool InstallUpdate() {
            bool returnValue;
            string zipfile = "";
            
            returnValue = false;
            try {
                zipfile = this.ExtractArchive(this._downloadedfile, Path.GetDirectoryName(tempfilename));
                if (File.Exists(zipfile)) {
                    Process.Start(zipfile);
                    returnValue = true;
                }
            }
            catch (Exception ex) {
                returnValue = false;
                this._blnError = true;
                if ((this._strErrorMsg.Length > 0)) {
                    this._strErrorMsg = (this._strErrorMsg + (Environment.NewLine + ex.Message));
                }
                else {
                    this._strErrorMsg = ex.Message;
                }
            }
            return returnValue;
        }
        
        public string ExtractArchive(string zipFilename, string ExtractDir) {
            string returnValue;
            try {
                
                // Stream reader/writers
                FileStream streamWriter;
                ZipEntry ZipEntry;
                ZipInputStream ZipInStream = new ZipInputStream(new FileStream(zipFilename, FileMode.Open, FileAccess.Read));
                
                streamWriter = null;
                returnValue = "";
                
                ZipEntry = ZipInStream.GetNextEntry();
                Directory.CreateDirectory(ExtractDir);

                // Unzip the file
                while ((ZipEntry != null)) {
                    string entryPath = GetEntryPath(ExtractDir, ZipEntry.Name);
                    if (ZipEntry.IsDirectory) {
                        Directory.CreateDirectory(entryPath);
                    }
                    else {
                        // Save the name of the setup file
                        if (ZipEntry.Name.ToLower().Contains("setup")) {
                            returnValue = entryPath;
                        }
                        // Create the output directory
                        if (!Directory.Exists(Path.GetDirectoryName(entryPath))) {
                            Directory.CreateDirectory(Path.GetDirectoryName(entryPath));
                        }
                        streamWriter = new FileStream(entryPath, FileMode.Create, FileAccess.Write);
                        
                        byte[] buffer = new byte[4097];
                        int bytesRead;
                        bytesRead = ZipInStream.Read(buffer, 0, 4096);
                        while ((bytesRead > 0)) {
                            streamWriter.Write(buffer, 0, bytesRead);
                            bytesRead = ZipInStream.Read(buffer, 0, 4096);
                        }
                        streamWriter.Close();
                    }
                    try {
                        ZipEntry = ZipInStream.GetNextEntry();
                    }
                    catch (Exception) {
                        ZipEntry = null;
                    }
                }
                if (ZipInStream != null) {
                    ZipInStream.Close();
                }
                if (streamWriter != null) {
                    streamWriter.Close();
                }
            }
            catch (Exception ex) {
                returnValue = "";
                this._blnError = true;
                if ((this._strErrorMsg.Length > 0)) {
                    this._strErrorMsg = (this._strErrorMsg + (Environment.NewLine + ex.Message));
                }
                else {
                    this._strErrorMsg = ex.Message;
                }
            }
            return returnValue;
        }
        
        private static string GetEntryPath(string ExtractDir, string entryName) {
            string baseDir = Path.GetFullPath(ExtractDir + "\\");
            string fullPath = Path.GetFullPath(ExtractDir + "\\" + entryName);
            if (!fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase)) {
                throw new IOException("Archive entry is outside the extraction folder: " + entryName);
            }
            return fullPath;
        }
        
        private void FileDownloadSizeObtained(long iFileSize, ref frmWebUpdate frm) {
            frm.ProgressBar1.Value = 0;
            frm.ProgressBar1.Maximum = System.Convert.ToInt32(iFileSize);
            frm.Refresh();
        }
        
        private void AmountDownloadedChanged(long iNewProgress, frmWebUpdate frm) {
            frm.ProgressBar1.Value = System.Convert.ToInt32(iNewProgress);
            frm.KryptonLabel2.Text = (this.FormatFileSize(iNewProgress) + (" of " + (this.FormatFileSize(frm.ProgressBar1.Maximum) + " downloaded")));
            frm.Refresh();
        }
        
        private void FileDownloadComplete(frmWebUpdate frm) {
            frm.ProgressBar1.Value = frm.ProgressBar1.Maximum;
            frm.KryptonLabel2.Text = "File downloaded successfully";
            frm.Refresh();
        }

        public string FormatFileSize(long Size) {
            string returnValue;
            
            try {
                long KiloByte = 1024;
                long MegaByte = KiloByte * KiloByte;
                if ((Size < KiloByte)) {
                    returnValue = (Size.ToString("D") + " bytes");
                    return returnValue;
                }
                if ((((double)Size / KiloByte) < 1000)) {
                    returnValue = (((double)Size / KiloByte).ToString("N") + "KB");
                    return returnValue;
                }
                if (((((double)Size / KiloByte) < 1000000)) 
                            && ((((double)Size / KiloByte) >= 1000))) {
                    returnValue = (((double)Size / MegaByte).ToString("N") + "MB");
                    return returnValue;
                }
                if (((((double)Size / KiloByte) < 10000000)) 
                            && ((((double)Size / KiloByte) >= 1000000))) {
                    returnValue = (((double)Size / MegaByte / KiloByte).ToString("N") + "GB");
                    return returnValue;
                }
            }
            catch (Exception) {
                returnValue = Size.ToString();
                return returnValue;
            }
            return Size.ToString();
        }
    }
}
