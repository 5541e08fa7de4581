using System;
using System.Configuration;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using System.Xml;
using Xunit;

namespace RegistrationCommn.Tests
{
    // The library keeps its files in the program folder (here the test bin folder); every test
    // starts without them. Licence server: the SOAP stand-in on 127.0.0.1:8731 (app.config).
    public class RegistrationClassTests : IDisposable
    {
        const string RegId = "ABCDEFGH-127.0.0.1";
        static readonly string Dir = AppDomain.CurrentDomain.BaseDirectory;
        readonly string goalFile = Dir + "RegistrationGoal.enc";
        readonly string hoursFile = Dir + "hoursCount.enc";
        readonly string clientFile = Dir + "ClientStatus.enc";
        readonly string userFile = Dir + "NoOfUser.enc";
        readonly string logFile = Dir + "RegistrationLog.txt";
        readonly RegistrationClass rc = new RegistrationClass("CDKEY-0000-0000", RegId);

        static ApplicationSettingsBase Settings()
        {
            return (ApplicationSettingsBase)typeof(RegistrationClass).Assembly
                .GetType("RegistrationCommn.Properties.Settings").GetProperty("Default").GetValue(null);
        }

        // Inside xunit's test AppDomain Mono's settings see machine.config only (no entry
        // assembly), so the host config's HttpURL is applied as a host program would read it.
        static RegistrationClassTests()
        {
            ClientSettingsSection section = (ClientSettingsSection)ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
                .GetSection("applicationSettings/RegistrationCommn.Properties.Settings");
            string url = section.Settings.Get("HttpURL").Value.ValueXml.InnerText;
            if (!url.StartsWith("http://127.0.0.1:"))
                throw new InvalidOperationException("HttpURL must point at the stand-in: " + url);
            Settings()["HttpURL"] = url;
        }

        public RegistrationClassTests()
        {
            Dispose();
        }

        public void Dispose()
        {
            typeof(RegistrationClass).Assembly.GetType("RegistrationCommn.Timer_Local")
                .GetMethod("StopTimer", BindingFlags.Static | BindingFlags.NonPublic).Invoke(null, null);
            foreach (string f in new[] { goalFile, hoursFile, clientFile, userFile, logFile })
                File.Delete(f);
        }

        // The files' scheme: DES, key and IV = the first 8 characters of the registration id.
        static DESCryptoServiceProvider Des()
        {
            byte[] key = Encoding.ASCII.GetBytes(RegId.Substring(0, 8));
            return new DESCryptoServiceProvider { Key = key, IV = key };
        }

        static void WriteEnc(string path, string text)
        {
            byte[] plain = Encoding.UTF8.GetBytes(text);
            File.WriteAllBytes(path, Des().CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length));
        }

        static string ReadEnc(string path)
        {
            byte[] data = File.ReadAllBytes(path);
            return Encoding.UTF8.GetString(Des().CreateDecryptor().TransformFinalBlock(data, 0, data.Length));
        }

        // The offline path starts Timer_Local, whose first run adds one hour at once. On Mono a
        // read that holds the file open while that run rewrites it empties the file, so the file
        // is read once the run is done: it has rewritten the file and deleted its temporary file.
        void WaitForHours(string expected, DateTime writtenAt)
        {
            Stopwatch sw = Stopwatch.StartNew();
            while (sw.ElapsedMilliseconds < 5000 &&
                   (File.GetLastWriteTimeUtc(hoursFile) == writtenAt || File.Exists(Dir + "hoursCount.dll")))
                Thread.Sleep(50);
            Assert.Equal(expected, ReadEnc(hoursFile));
        }

        [Fact]
        public void SaveThenRead_RoundTripsYearAndUsers()
        {
            rc.SaveRegistrationInfo(2024, 5, userFile);
            double year = 0;
            int users = 0;
            rc.ReadRegistrationInfo(ref year, ref users, userFile);
            Assert.Equal(2024, year);
            Assert.Equal(5, users);
            Assert.Contains("<ActivatedYear>2024</ActivatedYear>", ReadEnc(goalFile));

            // Without RegistrationGoal.enc the user count comes from the user-count file.
            File.Delete(goalFile);
            rc.ReadRegistrationInfo(ref year, ref users, userFile);
            Assert.Equal(0, year);
            Assert.Equal(5, users);
        }

        [Fact]
        public void Read_CorruptGoalFile_GivesZeroAndIsDeleted()
        {
            File.WriteAllText(goalFile, "not an encrypted file");
            double year = 1;
            int users = 1;
            rc.ReadRegistrationInfo(ref year, ref users, userFile);
            Assert.Equal(0, year);
            Assert.Equal(0, users);
            Assert.False(File.Exists(goalFile));
        }

        [Fact]
        public void GetSWActiveDetails_LicenceServerRefuses()
        {
            double year = 2024;
            int users = 5;
            rc.GetSWActiveDetails(ref year, ref users);
            Assert.Equal(0, year);
            Assert.Equal(0, users);
            // The answer came from the server (no exception was logged).
            string log = File.ReadAllText(logFile);
            Assert.Contains("GetSWActiveDetails  ActivatedYear = 0,NumberOfUser = 0", log);
            Assert.DoesNotContain("GetSWActiveDetails Exception", log);
        }

        [Fact]
        public void GetSWActiveDetails_ServerUnreachable_TriesTwiceThenZero()
        {
            ApplicationSettingsBase settings = Settings();
            object url = settings["HttpURL"];
            settings["HttpURL"] = "http://127.0.0.1:1/srv_mail.asmx";
            try
            {
                double year = 2024;
                int users = 5;
                rc.GetSWActiveDetails(ref year, ref users);
                Assert.Equal(0, year);
                Assert.Equal(0, users);
                string[] tries = File.ReadAllLines(logFile).Where(l => l.Contains("GetSWActiveDetails tryCount")).ToArray();
                Assert.Equal(2, tries.Length);
            }
            finally
            {
                settings["HttpURL"] = url;
            }
        }

        [Fact]
        public void IsExitApplication_ClientOnline_ResetsHours()
        {
            WriteEnc(hoursFile, "450");
            long remaining = 0;
            Assert.False(rc.IsExitApplication("PC1", true, ref remaining));
            Assert.False(File.Exists(hoursFile));
        }

        [Fact]
        public void IsExitApplication_Offline_ReportsRemainingAndCounts()
        {
            WriteEnc(hoursFile, "450");
            DateTime writtenAt = File.GetLastWriteTimeUtc(hoursFile);
            long remaining = 0;
            Assert.False(rc.IsExitApplication("PC1", false, ref remaining));
            Assert.Equal(150, remaining);
            WaitForHours("451", writtenAt);
        }

        [Fact]
        public void IsExitApplication_OtherClientStale_CountsAsOffline()
        {
            long threeMinutesAgo = DateTime.Now.AddMinutes(-3).Ticks;
            WriteEnc(clientFile, "<root><PC2><IsOnline>1</IsOnline><IsUpdateTime>" + threeMinutesAgo + "</IsUpdateTime></PC2></root>");
            WriteEnc(hoursFile, "450");
            DateTime writtenAt = File.GetLastWriteTimeUtc(hoursFile);
            long remaining = 0;
            Assert.False(rc.IsExitApplication("PC1", false, ref remaining));
            Assert.Equal(150, remaining);
            XmlDocument clients = new XmlDocument();
            clients.LoadXml(ReadEnc(clientFile));
            Assert.Equal("0", clients.SelectSingleNode("root/PC2/IsOnline").InnerText);
            WaitForHours("451", writtenAt);
        }

        [Fact]
        public void IsExitApplication_HoursUsedUp_ReturnsTrue()
        {
            WriteEnc(hoursFile, "600");
            long remaining = 99;
            Assert.True(rc.IsExitApplication("PC1", false, ref remaining));
            Assert.Equal(0, remaining);
        }

        [Fact]
        public void ShowRemainingTimeMessage_ShowsPopup()
        {
            rc.ShowRemainingTimeMessage("45", "Test Software");
            Form popup = Application.OpenForms["frmRemainingTime"];
            Assert.NotNull(popup);
            Assert.True(popup.Visible);
            Assert.Equal("45", popup.Controls["lblMunutes"].Text);
            Assert.Equal("Test Software", popup.Controls["lblSoftwareName"].Text);

            // timer1 slides it up until it stands whole at the bottom right of the working area.
            int end = Screen.GetWorkingArea(popup).Height + 30 - popup.Height;
            Stopwatch sw = Stopwatch.StartNew();
            while (popup.Top > end && sw.ElapsedMilliseconds < 5000)
            {
                Application.DoEvents();
                Thread.Sleep(10);
            }
            Assert.True(popup.Top <= end, "popup top " + popup.Top + " > " + end);
            Assert.Equal(Screen.GetWorkingArea(popup).Width, popup.Right);
        }
    }
}
