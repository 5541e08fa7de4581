using System;
using System.IO;
using System.Security.Cryptography;
using System.Text;

namespace RegistrationCommn
{
    /// <summary>
    /// File helpers of RegistrationClass: the log and the DES-encrypted files. The files use the
    /// same scheme as the file routines of 005 (frm_OrgListTax.vb): DES with the 8-character key
    /// as both key and IV.
    /// </summary>
    internal static class Task
    {
        static readonly object logLock = new object();

        /// <summary>
        /// Appends a timestamped line to RegistrationLog.txt in the program folder.
        /// </summary>
        internal static void WriteLog(string msg)
        {
            try
            {
                lock (logLock)
                    File.AppendAllText(AppDomain.CurrentDomain.BaseDirectory + "RegistrationLog.txt",
                        DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " " + msg + Environment.NewLine);
            }
            catch
            {
            }
        }

        /// <summary>
        /// Writes the text (UTF-8); append=false overwrites. On failure the file may be missing,
        /// which the callers test.
        /// </summary>
        internal static void SaveFile(string path, string text, bool append)
        {
            try
            {
                using (StreamWriter writer = new StreamWriter(path, append))
                    writer.Write(text);
            }
            catch (Exception ex)
            {
                WriteLog("SaveFile {" + Path.GetFileName(path) + "} Exception : " + ex.Message);
            }
        }

        internal static void DeleteFile(string path)
        {
            try
            {
                if (File.Exists(path))
                    File.Delete(path);
            }
            catch (Exception ex)
            {
                WriteLog("DeleteFile {" + Path.GetFileName(path) + "} Exception : " + ex.Message);
            }
        }

        internal static void EncryptFile(string sInputFilename, string sOutputFilename, string sKey)
        {
            try
            {
                byte[] bytearrayinput = File.ReadAllBytes(sInputFilename);
                DESCryptoServiceProvider DES = new DESCryptoServiceProvider();
                DES.Key = Encoding.ASCII.GetBytes(sKey);
                DES.IV = Encoding.ASCII.GetBytes(sKey);
                using (FileStream fsEncrypted = new FileStream(sOutputFilename, FileMode.Create, FileAccess.Write))
                using (CryptoStream cryptostream = new CryptoStream(fsEncrypted, DES.CreateEncryptor(), CryptoStreamMode.Write))
                    cryptostream.Write(bytearrayinput, 0, bytearrayinput.Length);
            }
            catch (Exception ex)
            {
                WriteLog("EncryptFile {" + Path.GetFileName(sOutputFilename) + "} Exception : " + ex.Message);
            }
        }

        /// <summary>
        /// Returns the decrypted text, or "" when the file cannot be read or decrypted.
        /// </summary>
        internal static string DecryptFile(string sInputFilename, string sKey)
        {
            try
            {
                DESCryptoServiceProvider DES = new DESCryptoServiceProvider();
                DES.Key = Encoding.ASCII.GetBytes(sKey);
                DES.IV = Encoding.ASCII.GetBytes(sKey);
                using (FileStream fsread = new FileStream(sInputFilename, FileMode.Open, FileAccess.Read))
                using (CryptoStream cryptostreamDecr = new CryptoStream(fsread, DES.CreateDecryptor(), CryptoStreamMode.Read))
                    return new StreamReader(cryptostreamDecr).ReadToEnd();
            }
            catch (Exception ex)
            {
                WriteLog("DecryptFile {" + Path.GetFileName(sInputFilename) + "} Exception : " + ex.Message);
                return "";
            }
        }
    }
}
