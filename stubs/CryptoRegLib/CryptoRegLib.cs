// Stand-in for CryptoRegLib, outside code that can't be had here.
// clsCrypto.FileDecrypt decrypts nothing: it copies the script unchanged, so the script must be given
// in plain text. clsReg stands for the licence server: it keeps the values set on it and always refuses.
using System;
using System.IO;
using System.Windows.Forms;

namespace CryptoRegLib
{
    public class clsCrypto
    {
        public void FileDecrypt(string source, string destination, string key)
        {
            File.Copy(source, destination, true);
        }
    }

    public class clsReg
    {
        public int MaxAttempt { get; set; }

        public int ProtectionType { get; set; }

        public string Protectionvalue { get; set; }

        public string LinkRegistration { get; set; }

        public string Pathname { get; set; }

        public string RegAppName { get; set; }

        public string RegSectionName { get; set; }

        public int Passwordcode { get; set; }

        public string ApplicationName { get; set; }

        public string ModelName { get; set; }

        public bool RegisterNow { get; set; }

        /// <summary>The licence server always refuses.</summary>
        public bool CheckReg()
        {
            return false;
        }

        public void ShowReg()
        {
            MessageBox.Show(ApplicationName + " (" + ModelName + ")" + Environment.NewLine + "Not registered." + Environment.NewLine + LinkRegistration, "Registration");
        }
    }
}
