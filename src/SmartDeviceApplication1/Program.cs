using System;
using System.Collections;
using System.Collections.Specialized;
using System.Configuration;
using System.IO;
using System.Windows.Forms;

namespace SmartDeviceApplication1
{
    static class Program
    {
        /*
        * Startet den Trainer mit einer Vokabeldatei oder mit "edit [Datei]" den Editor.
        */
        [STAThread]
        static void Main(string[] args)
        {
            Form form = Start(args, ConfigurationManager.AppSettings);
            // The editor refuses a file that is too large and is disposed at once.
            if (!form.IsDisposed)
                Application.Run(form);
        }

        /*
        * Baut die Form mit den Einstellungen; die Datei hat das Format, das Form2.speicherVokabeln schreibt.
        */
        internal static Form Start(string[] args, NameValueCollection settings)
        {
            string s = settings["separator"];
            string ss = settings["satzSeparator"];
            // Stands in for the missing main form, which the screens show again when they close.
            var hauptform = new Control();
            if (args[0] == "edit")
                return new Editor(args.Length > 1 ? args[1] : "", s, ss, hauptform);

            string[] zeilen = File.ReadAllLines(args[0]);
            var letztesMal = new string[14];
            for (int i = 0; i < 14; i++)
                letztesMal[i] = zeilen[3 + i].Split(s[0])[2];
            string letzteWahl = zeilen[17].Substring(("letzteWahl" + s).Length);

            // Each lesson line (l, ll, lll or llll) starts a lesson; its words are the lines after it.
            var vokabeln = new ArrayList();
            var lektionen = new ArrayList();
            var anzahlen = new ArrayList();
            for (int i = 18; i < zeilen.Length; i++)
            {
                string erstes = zeilen[i].Split(s[0])[0];
                if (erstes == "l" || erstes == "ll" || erstes == "lll" || erstes == "llll")
                {
                    lektionen.Add(vokabeln.Count);
                    anzahlen.Add(0);
                }
                else if (anzahlen.Count > 0)
                    anzahlen[anzahlen.Count - 1] = (int)anzahlen[anzahlen.Count - 1] + 1;
                vokabeln.Add(zeilen[i]);
            }

            return new Form2(hauptform, zeilen[0], zeilen[1], zeilen[2], int.Parse(settings["ersteSprache"]), vokabeln, args[0],
                settings["modus"], letztesMal, int.Parse(settings["kisten"]), int.Parse(settings["anzeige"]), lektionen, anzahlen,
                letzteWahl, int.Parse(settings["lernmethode"]), s, ss);
        }
    }
}
