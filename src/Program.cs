/*
 * Sends one email whose recipients are the lines of a mailing-list file and whose attachments are
 * the files of a directory, excluding the mailing list itself. Main runs three steps in order.
 * ReadParameters fills an InputParameters from prefixed arguments. ValidateParameters checks those
 * paths and then loads the SMTP host, credentials and sender from a config file into the same
 * object. BuildMailMessage uses that object to compose and send the mail. A false result from
 * either of the first two steps ends the run before any mail is built.
 */
using System;
using System.Net.Mail;
using System.IO;
using System.Reflection;

namespace MassMailer
{
    class Program
    {
        static void Main(string[] args)
        {
            InputParameters param = new InputParameters();

            /*Read and validate parameters.*/
            if (!ReadParameters(ref param, args))
            { return; }

            /*Validate sent parameters */
            if (!ValidateParameters(param))
            { Console.WriteLine("Exiting..."); return; }

            /*Build and send email*/
            BuildMailMessage(param);
        }

        /// <summary>
        /// The first character of each argument picks the field, and the rest of the argument is
        /// the value, so "dC:\Out\" sets AttachmentFilesLocation to "C:\Out\". A lone letter, an
        /// empty argument or any other first letter is ignored, and a repeated letter keeps its
        /// last value.
        /// </summary>
        static bool ReadParameters(ref InputParameters param, string[] args)
        {
            bool rval = true;
            int i = 0;
            string curParam = "";

            /*read input parameters*/
            for (i = 0; i < args.Length; i++)
            {
                // Arguments are split on spaces by the shell, so a path containing a space arrives
                // as two arguments and only the first part is kept.
                curParam = args[i];
                /*check for type of input param and set accordingly*/
                switch (curParam.Length > 0 ? curParam[0] : '\0')
                {
                    case 'd':
                        if (curParam.Length > 1)
                        {
                            /*d<directory of multiple attachments>*/
                            param.AttachmentFilesLocation = curParam.Substring(1, curParam.Length - 1);
                        }
                        break;

                    case 'm':
                        if (curParam.Length > 1)
                        {
                            /*m<full path to email address csv file>*/
                            param.MailingListFile = curParam.Substring(1, curParam.Length - 1);
                        }
                        break;

                    case 't':
                        if (curParam.Length > 1)
                        {
                            /*t<full path to html template file*/
                            param.HTMLBodyTemplate = curParam.Substring(1, curParam.Length - 1);
                        }
                        break;
                }
            }

            /*if keywords were no sent, display and error*/
            if (param.MailingListFile == "" || param.AttachmentFilesLocation == "")
            {
                // Only the d and m values are required; a missing t leaves HTMLBodyTemplate as "",
                // which later selects a plain-text body.
                Console.WriteLine("Use: MassMailer.exe d<Location of reports> m<path to address list> t<path to HTML body template (optional)>");
                Console.WriteLine("e.g. MassMailer.exe dC:\\CopyOutDir\\104\\ mC:\\CopyOutDir\\104\\emaillist.csv tC:\\temp\\emailbody.html");
                Console.WriteLine("warning: do not use spaces in paths.");
                rval = false;
            }
            return rval;
        }

        /// <summary>
        /// Each missing path is reported before returning, instead of stopping at the first one. A
        /// missing config file, however, returns false at once without being read.
        /// </summary>
        static bool ValidateParameters(InputParameters param)
        {
            bool rval = true;
            string exeDir = "";
            string configFile = "";
            DirectoryInfo attachmentDirectory = new DirectoryInfo(param.AttachmentFilesLocation);

            /*Check that directory exists*/
            if (!attachmentDirectory.Exists)
            {
                rval = false;
                Console.WriteLine("ERROR: attachment directory: " + param.AttachmentFilesLocation + " does not exist.");
            }

            /*Check that file exists*/
            if (!File.Exists(param.MailingListFile))
            {
                rval = false;
                Console.WriteLine("ERROR: mailing list file: " + param.MailingListFile + " does not exist.");
            }

            /*Check that file exists*/
            if (param.HTMLBodyTemplate.Length > 0 && !File.Exists(param.HTMLBodyTemplate))
            {
                rval = false;
                Console.WriteLine("ERROR: body template file: " + param.HTMLBodyTemplate + " does not exist.");
            }

            // The config file is looked up beside the running assembly, not in the current working
            // directory.
            exeDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location); //exeDir will be the full path to this executables directory 
            configFile = exeDir + "\\Config.cfg"; //set the path to the Config.cfg file

            /*Check that file exists*/
            if (!File.Exists(configFile))
            { Console.WriteLine("ERROR: config file: " + configFile + " does not exist."); return false; }

            /*Read config file */
            try
            {
                string[] configContents = File.ReadAllLines(configFile);

                // Every line is tested against all four keys. The value is the line with each
                // occurrence of the key text removed, so "SMTP=host" yields "host". A later
                // matching line overwrites an earlier one, matching is case-sensitive, and an
                // absent key leaves its field as "".
                foreach (string configCurParam in configContents)
                {
                    if (configCurParam.Contains("SMTP="))
                    { param.SMTP = configCurParam.Replace("SMTP=", ""); }

                    if (configCurParam.Contains("username="))
                    { param.username = configCurParam.Replace("username=", ""); }

                    if (configCurParam.Contains("password="))
                    { param.pass = configCurParam.Replace("password=", ""); }

                    if (configCurParam.Contains("replyaddress="))
                    { param.replyAddress = configCurParam.Replace("replyaddress=", ""); }
                }
            }
            catch (System.SystemException ex)
            { Console.WriteLine("ERROR: error reading config file: " + configFile); Console.WriteLine(ex.Message); rval = false; }

            return rval;
        }

        /// <summary>
        /// Addresses are read before attachments, and if either read fails the method returns false
        /// before a message exists. The body is a dated plain-text line unless a template was
        /// given; in that case the template file's text becomes the body and is sent as HTML. The
        /// subject carries the same yyyy-MM-dd date.
        /// </summary>
        static bool BuildMailMessage(InputParameters param)
        {
            bool rval = true;
            System.Collections.ArrayList addresseeArray = new System.Collections.ArrayList();
            System.Collections.ArrayList attachmentFilesArray = new System.Collections.ArrayList();
            string mailBodyText = "TELDETEC Report for: " + DateTime.Now.ToString("yyyy-MM-dd");

            if (!ReadAddresses(ref addresseeArray, param.MailingListFile))
            { return false; }

            if (!getAttachmentFileList(ref attachmentFilesArray, param.AttachmentFilesLocation, param.MailingListFile))
            { return false; }

            MailMessage mail = new MailMessage();

            /*Add addressees to email*/
            foreach (string addr in addresseeArray)
            {
                // Blank or whitespace-only lines from the address file are skipped here, and each
                // address is trimmed before it is added.
                if (addr.Trim() != "")
                {mail.To.Add(addr.Trim());}
            }

            foreach (string attaches in attachmentFilesArray)
            {
                mail.Attachments.Add(new System.Net.Mail.Attachment(attaches));
            }

            /*Check for template HTML file*/
            if (param.HTMLBodyTemplate != "")
            {
                mailBodyText = File.ReadAllText(param.HTMLBodyTemplate);
                mail.IsBodyHtml = true;
            }
            else
            { mail.IsBodyHtml = false; }

            mail.Body = mailBodyText;

            mail.From = new MailAddress(param.replyAddress);
            mail.Subject = "TELDETEC Report - " + DateTime.Now.ToString("yyyy-MM-dd");

            /*put password in if auth is required.*/
            SmtpClient SmtpServer = new SmtpClient(param.SMTP);
            // Explicit credentials are used only when both username and pass are non-empty;
            // otherwise the client uses the default credentials of the running account.
            if (param.pass == "" || param.username == "")
            { SmtpServer.UseDefaultCredentials = true; }
            else
            {
                SmtpServer.UseDefaultCredentials = false;
                SmtpServer.Credentials = new System.Net.NetworkCredential(param.username, param.pass);
            }
            // Port 587 with SSL is fixed here; the config file supplies only the host.
            SmtpServer.Port = 587;
            SmtpServer.EnableSsl = true;

            SmtpServer.Send(mail);
            return rval;
        }

        /// <summary>
        /// Every line is appended unchanged, blanks included, because BuildMailMessage does the
        /// filtering. A read error prints its message and returns false.
        /// </summary>
        static bool ReadAddresses(ref System.Collections.ArrayList toAddresses, string AddressFileLocation)
        {
            bool rval = true;
            try
            {
                string[] addressList = File.ReadAllLines(AddressFileLocation);
                foreach (string addr in addressList)
                {
                    toAddresses.Add(addr);
                }
            }
            catch (System.SystemException ex)
            { Console.WriteLine("ERROR: error reading address file: " + AddressFileLocation); Console.WriteLine(ex.Message); rval = false; }


            return rval;
        }

        /// <summary>
        /// Only files directly in the directory are listed; subdirectories are not searched. The
        /// mailing-list path is resolved to a full path and compared without regard to case, so the
        /// file is left out even when it was given as a relative path.
        /// </summary>
        static bool getAttachmentFileList(ref System.Collections.ArrayList AttachmentList, string AttachmentFilesLocation, string emailfile)
        {
            bool rval = true;
            // Get the files in the directory, leaving out the address file.
            DirectoryInfo dir = new DirectoryInfo(AttachmentFilesLocation);
            foreach (var file in dir.GetFiles())
            {
                if (!string.Equals(file.FullName, Path.GetFullPath(emailfile), StringComparison.OrdinalIgnoreCase))
                { AttachmentList.Add(file.FullName); }
            }

            return rval;
        }

    }

    /// <summary>
    /// The constructor sets every field to "" so that the emptiness checks in the other methods
    /// work on unset values instead of null.
    /// </summary>
    class InputParameters
    {
        public string AttachmentFilesLocation;
        public string MailingListFile;
        public string HTMLBodyTemplate;
        public string SMTP;
        public string username;
        public string pass;
        public string replyAddress;
        public InputParameters()
        {
            AttachmentFilesLocation = "";
            MailingListFile = "";
            HTMLBodyTemplate = "";
            SMTP = "";
            username = "";
            pass = "";
            replyAddress = "";
        }
    }
}
