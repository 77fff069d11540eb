/*
 * End-to-end tests for MassMailer.exe. The constructor writes a two-address list into a temporary
 * reports folder, makes a one-day self-signed localhost certificate, registers it with cert-sync,
 * starts the Python SMTP server, and polls port 587 until it accepts a connection. Each test runs
 * the program through Run with the same XDG_CONFIG_HOME, then checks its standard output and the
 * files in mailbox/new. Dispose kills the server and deletes the folder, so each xUnit test
 * instance starts with an empty mailbox.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net.Sockets;
using System.Threading;
using Xunit;

// Runs MassMailer.exe as a user does, against smtpserver.py on localhost:587, which requires
// STARTTLS and stores each message it receives as a file in mailbox/new. Its certificate, made
// here for localhost, is trusted by Mono in a settings folder of the test's own.
public class ProgramTests : IDisposable
{
    /// <summary>
    /// A random name under the temp path keeps concurrent runs from sharing reports, certificates
    /// or mail.
    /// </summary>
    readonly string folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
    readonly string reports, list, mailbox, settings;
    readonly Process server;

    void Wait(string program, string arguments)
    {
        var info = new ProcessStartInfo(program, arguments) { UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true };
        // Sharing the settings folder with Run puts the certificate that cert-sync adds into the
        // store the mailer reads.
        info.EnvironmentVariables["XDG_CONFIG_HOME"] = settings;
        Process.Start(info).WaitForExit();
    }

    public ProgramTests()
    {
        reports = Directory.CreateDirectory(Path.Combine(folder, "reports")).FullName;
        // The list sits inside the attachment folder, so the first test can check that the program
        // leaves it out.
        list = Path.Combine(reports, "emaillist.csv");
        File.WriteAllText(list, "uno@example.com\ndue@example.com\n");
        mailbox = Path.Combine(folder, "mailbox");
        settings = Path.Combine(folder, "settings");
        Wait("openssl", "req -x509 -newkey rsa:2048 -nodes -days 1 -subj /CN=localhost -addext subjectAltName=DNS:localhost -keyout "
            + folder + "/key.pem -out " + folder + "/cert.pem");
        Wait("cert-sync", "--user " + folder + "/cert.pem");
        server = Process.Start(new ProcessStartInfo("/usr/bin/python3",
            Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "smtpserver.py") + " " + folder + "/cert.pem " + folder + "/key.pem " + mailbox) { UseShellExecute = false });
        // Waits at most 100 tries of 100 ms, about ten seconds; if the server never listens, the
        // loop ends quietly and later assertions fail.
        for (int i = 0; i < 100; i++)
        {
            try { new TcpClient("localhost", 587).Close(); break; }
            catch (SocketException) { Thread.Sleep(100); }
        }
    }

    public void Dispose()
    {
        server.Kill();
        server.WaitForExit();
        Directory.Delete(folder, true);
    }

    string Run(params string[] args)
    {
        var info = new ProcessStartInfo("mono", "MassMailer.exe " + string.Join(" ", args))
        {
            UseShellExecute = false,
            RedirectStandardOutput = true,
            WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory,
        };
        info.EnvironmentVariables["MONO_IOMAP"] = "all";
        info.EnvironmentVariables["XDG_CONFIG_HOME"] = settings;
        using (var run = Process.Start(info))
        {
            // All output is read before WaitForExit, so a full pipe cannot stall the child
            // process.
            string output = run.StandardOutput.ReadToEnd();
            run.WaitForExit();
            return output;
        }
    }

    /// <summary>
    /// mailbox/new may not exist until the first message arrives, so an empty array stands for no
    /// mail.
    /// </summary>
    string[] Received() =>
        Directory.Exists(Path.Combine(mailbox, "new")) ? Directory.GetFiles(Path.Combine(mailbox, "new")) : new string[0];

    [Fact]
    public void SendsOneReportMailToTheListWithTheFolderAttached()
    {
        File.WriteAllText(Path.Combine(reports, "a.csv"), "1,2");
        File.WriteAllText(Path.Combine(reports, "b.txt"), "b");
        string template = Path.Combine(folder, "body.html");
        File.WriteAllText(template, "<p>Rapporto di oggi</p>");

        // Each argument is a one-letter key followed directly by its path, with no separator.
        Run("d" + reports, "m" + list, "t" + template);

        string message = File.ReadAllText(Assert.Single(Received()));
        Assert.Contains("To: uno@example.com, due@example.com", message);
        Assert.Contains("Subject: TELDETEC Report - " + DateTime.Now.ToString("yyyy-MM-dd"), message);
        Assert.Contains("content-type: text/html", message);
        Assert.Contains("<p>Rapporto di oggi</p>", message);
        Assert.Contains("filename=a.csv", message);
        Assert.Contains("filename=b.txt", message);
        Assert.DoesNotContain("emaillist.csv", message);
    }

    [Theory]
    [InlineData("d{0}/reports", "Use: MassMailer.exe d<", "warning: do not use spaces in paths.")]
    [InlineData("d{0}/missing m{0}/reports/emaillist.csv", "ERROR: attachment directory: ", "Exiting...")]
    [InlineData("d{0}/reports m{0}/reports/emaillist.csv t{0}/missing.html", "ERROR: body template file: ", "Exiting...")]
    public void ReportsWhatIsWrongAndSendsNothing(string args, string error, string lastLine)
    {
        // For example, the first case becomes "d" plus the folder plus "/reports", which gives
        // only a directory argument.
        string output = Run(string.Format(args, folder));

        Assert.StartsWith(error, output);
        // The expected last line must be followed by exactly one newline at the end of the output.
        Assert.EndsWith(lastLine + Environment.NewLine, output);
        Assert.Empty(Received());
    }
}
