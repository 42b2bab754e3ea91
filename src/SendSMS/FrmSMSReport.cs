/*
 * Shows the reply text from a send as rows in a read-only grid. The constructor stores the reply,
 * Load shows a centred spinner and starts the background worker, DoWork splits the reply into one
 * row per comma-separated part, and the completed handler hides the spinner.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using Telerik.WinControls.UI;

namespace SendSMS
{
    public partial class FrmSMSReport : Telerik.WinControls.UI.RadForm
    {
        /// <summary>
        /// Holds the reply text the constructor receives; DoWork reads it.
        /// </summary>
        string Response = "";

        public FrmSMSReport(string Response)
        {
            InitializeComponent();
            this.Response = Response;
        }

        private void FrmSMSReport_Load(object sender, EventArgs e)
        {
            StartLoading();
            worker.RunWorkerAsync();
        }

        private void StartLoading()
        {
            // Centres the spinner with integer division; for example, Width 560 and a loader width
            // of 53 gives a Left of 280 - 26 = 254.
            loader.Left = this.Width / 2 - (loader.Width / 2);
            loader.Top = this.Height / 2 - (loader.Height / 2);
            loader.Visible = true;
            loader.BringToFront();
        }

        private void EndLoading() { loader.Visible = false; }

        private void worker_DoWork(object sender, DoWorkEventArgs e)
        {
            try
            {
                string[] AllRes = Response.Split(',');
                for (int i = 0; i < AllRes.Length; i++)
                {
                    // For example, the reply "1701x,abc" yields two rows: the success sentence and
                    // "abc".
                    // Each row is added on the grid's own thread, not the worker's.
                    if (AllRes[i].StartsWith("1701"))
                        lstData.Invoke((MethodInvoker)delegate { lstData.Rows.Add("Message(s) submitted sucessfully."); });
                    else
                        lstData.Invoke((MethodInvoker)delegate { lstData.Rows.Add(AllRes[i]); });
                }
            }
            catch (Exception) { }
        }

        private void worker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e) { EndLoading(); }

        private void lstData_CreateRow(object sender, GridViewCreateRowEventArgs e)
        {
            // Runs for every created row, keeping rows auto-sized and at least 30 pixels tall so
            // that multi-line replies show in full.
            lstData.AutoSizeRows = true;
            e.RowInfo.MinHeight = 30;
        }
    }
}
