/*
 * The credentials test works on the real current-user registry and deletes its QUAVONO key first
 * and last, so it starts with no saved account and leaves none. The report test pumps Windows
 * messages until the form's loader hides.
 */
using System;
using System.Diagnostics;
using System.Linq;
using System.Windows.Forms;
using Microsoft.Win32;
using SendSMS;
using Xunit;

namespace SendSMS.Forms.Tests
{
    /// <summary>ClsMain's credentials and RefineString, and FrmSMSReport shown for a reply.</summary>
    public class FormsTests
    {
        [Fact]
        public void CredentialsSavedAreReadBackAndNothingSavedGivesEmptyStrings()
        {
            Registry.CurrentUser.DeleteSubKeyTree("QUAVONO", false);
            ClsMain.GetRegistryValues(out string user, out string password);
            Assert.Equal(("", ""), (user, password));

            ClsMain.SaveRegistryValues("ann", "s3cret!");
            ClsMain.GetRegistryValues(out user, out password);
            Assert.Equal(("ann", "s3cret!"), (user, password));
            string stored = (string)Registry.GetValue("HKEY_CURRENT_USER\\QUAVONO", "Password", "");
            // This only proves the stored value is not the plain Base64 of the password's UTF-16
            // bytes; it says nothing more of how it is stored.
            Assert.NotEqual(Convert.ToBase64String(System.Text.Encoding.Unicode.GetBytes("s3cret!")), stored);
            Registry.CurrentUser.DeleteSubKeyTree("QUAVONO", false);
        }

        [Fact]
        public void RefineStringKeepsDigitsAndDots()
        {
            // Worked example: "+44 (77) x.12-a.3" loses the plus, spaces, brackets, letters and
            // dash, which leaves 4477.12.3.
            Assert.Equal("4477.12.3", ClsMain.RefineString("+44 (77) x.12-a.3"));
        }

        [Fact]
        public void TheReportShowsOneRowAPartWithTheSuccessSentenceOnceTheWorkerHasFinished()
        {
            using (var report = new FrmSMSReport("1701x,abc"))
            {
                report.Show();
                Control loader = report.Controls["loader"];
                // Waits at most ten seconds. DoEvents lets the form's queued updates run on this
                // thread, since the grid's rows can only be added there.
                var clock = Stopwatch.StartNew();
                while (loader.Visible && clock.ElapsedMilliseconds < 10000) Application.DoEvents();

                Assert.False(loader.Visible);
                var rows = ((DataGridView)report.Controls["lstData"]).Rows.Cast<DataGridViewRow>();
                Assert.Equal(new object[] { "Message(s) submitted sucessfully.", "abc" }, rows.Select(row => row.Cells[0].Value));
                Assert.Equal(30, rows.Last().MinimumHeight);
            }
        }
    }
}
