// Stand-in for CrashReporter.NET's ReportCrash (namespace CrashReporterDotNET), which no registry here serves.
// CommonCode.DoReportCrash reports an unhandled exception with it: the report is built from the exception and mailed
// with System.Net.Mail through the SMTP settings the caller sets. When the mail can't go it says so and returns, so the
// program goes on. Only the members the program calls.
using System;
using System.Net;
using System.Net.Mail;
using System.Reflection;
using System.Windows.Forms;

namespace CrashReporterDotNET
{
    public class ReportCrash
    {
        public string FromEmail { get; set; }
        public string ToEmail { get; set; }
        public string SMTPHost { get; set; }
        public int Port { get; set; } = 25;
        public string UserName { get; set; }
        public string Password { get; set; }
        public bool EnableSSL { get; set; }

        public void Send(Exception exception)
        {
            AssemblyName app = (Assembly.GetEntryAssembly() ?? Assembly.GetExecutingAssembly()).GetName();
            string nl = Environment.NewLine;
            string report = "Application: " + app.Name + " " + app.Version + nl + "Time: " + DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + nl
                + "OS: " + Environment.OSVersion + nl + "CLR: " + Environment.Version + nl + nl + exception;
            try
            {
                using (MailMessage mail = new MailMessage(FromEmail, ToEmail, "Crash report: " + app.Name + " " + app.Version + ", " + exception.GetType().Name, report))
                using (SmtpClient smtp = new SmtpClient(SMTPHost, Port) { EnableSsl = EnableSSL, Credentials = new NetworkCredential(UserName, Password) })
                    smtp.Send(mail);
            }
            catch (Exception ex)
            {
                // Called from the unhandled-exception handlers too, so nothing may leave here.
                string message = "The crash report could not be sent: " + ex.GetBaseException().Message + nl + nl + report;
                try
                {
                    MessageBox.Show(message, app.Name + " crash report", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                }
                catch (Exception)
                {
                    Console.Error.WriteLine(message);
                }
            }
        }
    }
}
