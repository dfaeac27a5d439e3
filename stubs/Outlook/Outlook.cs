// Stand-in for the Outlook automation library (Microsoft.Office.Interop.Outlook) that
// 001_COMERCIAL calls. Outlook, a mail host, is not here: a message is not sent but recorded as a
// text file (.eml) in the folder Outlook under the temporary folder, in Enviados when it is sent
// and in Mostrados when it is displayed.
using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace Microsoft.Office.Interop.Outlook
{
    [ProgId("Outlook.Application")]
    public class Application
    {
        // 0 (olMailItem) is the only kind of item the program makes.
        public object CreateItem(object ItemType)
        {
            if (Convert.ToInt32(ItemType) != 0)
                throw new COMException("Tipo de elemento no disponible: " + ItemType);
            return new MailItem();
        }
    }

    public class MailItem
    {
        public string To { get; set; }
        public string CC { get; set; }
        public string BCC { get; set; }
        public string Subject { get; set; }
        public string Body { get; set; }

        public void Display([Optional] object Modal)
        {
            Guarda("Mostrados");
        }

        public void Send()
        {
            Guarda("Enviados");
        }

        private void Guarda(string carpeta)
        {
            string ruta = Path.Combine(Path.GetTempPath(), "Outlook", carpeta);
            Directory.CreateDirectory(ruta);
            var texto = new StringBuilder();
            texto.Append("Date: ").Append(DateTime.Now.ToString("r")).Append("\r\n");
            texto.Append("To: ").Append(To).Append("\r\n");
            texto.Append("Cc: ").Append(CC).Append("\r\n");
            texto.Append("Bcc: ").Append(BCC).Append("\r\n");
            texto.Append("Subject: ").Append(Subject).Append("\r\n");
            texto.Append("Content-Type: text/plain; charset=utf-8\r\n\r\n");
            texto.Append(Body);
            File.WriteAllText(Path.Combine(ruta, DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") + ".eml"), texto.ToString(), Encoding.UTF8);
        }
    }
}
