// Shows the SMS report for a send's reply given on the command line, one row per comma-separated
// part, e.g.: mono ReportExample.exe "1701|4477123456,1702,1025"
using System;
using System.Windows.Forms;

namespace ReportExample
{
    static class Program
    {
        [STAThread]
        static void Main(string[] args)
        {
            Application.EnableVisualStyles();
            new SendSMS.FrmSMSReport(string.Join(" ", args)).ShowDialog();
        }
    }
}
