/*
 * Runs a box-based vocabulary drill: each vocabulary line has two sides, each side sits in its own
 * numbered box, a right answer moves the asked side up one box and a wrong one sends it back to
 * box 1. The constructor stores the caller's settings and calls startTrainer, which splits the
 * lines into the parallel arrays vokabelnFeldSprache and kisteSprache and collects the lines to
 * train in vokabeln2. The string status drives a state machine shared by the right button and the
 * hardware keys: "neu" leads to neuWeiter, "vok1" to vok1Weiter, and "wahrfalsch" to wahrWeiter or
 * falschWeiter, which call holNaechstes for the next question. When nothing is left, or on STOP,
 * speicherVokabeln rewrites the whole file and ende closes the form.
 */
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;

using System;
using System.Runtime.InteropServices; 
using System.IO; 

namespace SmartDeviceApplication1
{
    public partial class Form2 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label themaLabel;
        /// <summary>
        /// Static, so every Form2 shares these and each new one overwrites them; speicherVokabeln
        /// writes them back as the file's first three lines.
        /// </summary>
        public static string thema;
        public static string sprache1;
        public static string sprache2;
        /// <summary>
        /// Box whose words are asked right now; it starts at 1 and only changes under lernmethode 1
        /// or 2, where naechsteKiste may set it to 10 to signal that no box has words.
        /// </summary>
        public int kiste = 1;
        /// <summary>
        /// 0 trains only the current box and ends when it runs out, 1 stays in a box until it is
        /// empty and then draws the next by weight, 2 draws a weighted box before every question.
        /// </summary>
        private int lernmethode = 0;

        private System.Windows.Forms.Label vokabel1Label;
        private System.Windows.Forms.Label vokabel2Label;

        /// <summary>
        /// Raw file lines in file order; their index is the line number that lektionen, vokabeln2
        /// and speicherVokabeln use.
        /// </summary>
        public static ArrayList vokabeln;
        /// <summary>
        /// Line indices to train, as boxed ints; a line appears once per lesson that adds it.
        /// </summary>
        public static ArrayList vokabeln2;

        public string[] text;
        /// <summary>
        /// One of "neu", "vok1", "wahrfalsch" or "fertig"; the click and key handlers compare it to
        /// choose the next step.
        /// </summary>
        public string status;
        public int weiter;
                
        /// <summary>
        /// Walks the kisteSprache indices of the current box's words, so (int)en.Current is both
        /// the asked side's slot in vokabelnFeldSprache and its box slot in kisteSprache.
        /// </summary>
        public IEnumerator en;
        public IEnumerator en2;
        
        public string dummy;
        public string modus;
        public string letzteWahl;
        /// <summary>
        /// Two slots per line: slot i*2 holds the first side and i*2+1 the second; kisteSprache
        /// uses the same layout for their boxes.
        /// </summary>
        public string[] vokabelnFeldSprache;
        /// <summary>
        /// speicherVokabeln writes entries 0 to 13, so the caller must pass at least 14.
        /// </summary>
        public string[] letztesMal;
        public int[] kisteSprache;
        public int[] zahlen;
        /// <summary>
        /// 0 or 1, picking which side of each line is asked; it is added to i*2 to reach that
        /// side's slot.
        /// </summary>
        public int ersteSprache;
        /// <summary>
        /// Filled by indexListeAktuelleKiste and then scrambled in place by mischen, so its order
        /// means nothing after a shuffle.
        /// </summary>
        public int[] indizesAktuelleKiste;
        public int zahl;
        public int maxKisten;
        /// <summary>
        /// Offset from the asked side to the other side of the same line: +1 when side 0 is asked,
        /// -1 when side 1 is asked.
        /// </summary>
        public int summand;
        /// <summary>
        /// Per-box word counts from anzahlenBestimmen; indexListeAktuelleKiste sizes its array from
        /// it, so it must be recomputed after boxes change and before a new enumerator is built.
        /// </summary>
        public int[] anzahlen;

        private Button rechterButton;
        private Button linkerButton;

        private String dateiName;
        /// <summary>
        /// Set to 0 at the start of each handler and to 1 once a step has shown a new text, so the
        /// later status checks in the same handler do not run a second step for one press.
        /// </summary>
        private int bearbeitet = 0;
        private int falschBeantwortet = 0;
        private int richtigBeantwortet = 0;
        private Random r;
        private Button mittlererButton;
        private Control ctr;
        /// <summary>
        /// Which part of a side to show when it holds two parts split by the sentence separator: 0
        /// the first part, 1 the second if it is not blank.
        /// </summary>
        private int anzeige;
        /// <summary>
        /// Set when the asked side had no usable second part, so vok1Weiter also shows the first
        /// part of the answer side; vok1Weiter clears it again.
        /// </summary>
        private bool keinSatz = false;
        /// <summary>
        /// Line indices of lesson start lines, as boxed ints; anzahlArray holds the matching line
        /// counts.
        /// </summary>
        private ArrayList lektionen;
        private ArrayList anzahlArray;
        private ArrayList auswahl;
        /// <summary>
        /// Draw weights for boxes 1 to 7, indexed by box minus one; naechsteKiste rescales them
        /// over the non-empty boxes only.
        /// </summary>
        private double[] gewichtung;
        /// <summary>
        /// The full strings are written when saving, while only their first characters (Cseparator,
        /// CsatzSeparator) are used for splitting.
        /// </summary>
        private string separator;
        private string satzSeparator;
        private char Cseparator;
        private char CsatzSeparator;

        /// <summary>
        /// GetAsyncKeyState from the Windows CE core library; a negative result means the key's
        /// high bit is set, i.e. it is held down at the time of the call.
        /// </summary>
        [DllImport("coredll.dll", EntryPoint = "GetAsyncKeyState", CharSet = CharSet.Unicode)]
        public static extern short GetAsyncKeyState(Keys vkey);

        public Form2()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Parameter mapping: af becomes maxKisten, az anzeige, le lektionen, anz anzahlArray,
        /// letzteW letzteWahl, lm lernmethode, s and ss the two separators, and c is kept in ctr.
        /// </summary>
        public Form2(Control c, string sprache_1, string sprache_2, string thema_, int ersteSprache_, ArrayList vokabeln_, string dateiName_, string modus_, string[] letztesMal_, int af,
            int az, ArrayList le, ArrayList anz, string letzteW, int lm, string s, string ss)
        {
            anzahlArray = anz;
            lernmethode = lm;
            separator = s;
            satzSeparator = ss;
            // An empty separator string throws here, since there is no first character to take.
            Cseparator = separator.ToCharArray()[0];
            CsatzSeparator = satzSeparator.ToCharArray()[0];
           

            // The seven weights add up to 1.00, falling with the box number so lower boxes are
            // drawn more often.
            gewichtung = new double[7];
            gewichtung[0] = 0.35;
            gewichtung[1] = 0.25;
            gewichtung[2] = 0.15;
            gewichtung[3] = 0.10;
            gewichtung[4] = 0.07;
            gewichtung[5] = 0.05;
            gewichtung[6] = 0.03;
            
            ctr = c;
            lektionen = le;
            letzteWahl = letzteW;
            maxKisten = af;
            anzeige = az;
            r = new Random();

            letztesMal = letztesMal_;

            // Must run before startTrainer, which writes themaLabel and hides linkerButton.
            InitializeComponent();

            thema = thema_;
            modus = modus_;
            dateiName = dateiName_;
            ersteSprache = ersteSprache_;
            sprache1 = sprache_1;
            sprache2 = sprache_2;
            vokabeln = vokabeln_;

            // InitializeComponent sets the form to Maximized; on screens larger than 240 by 320 it
            // is set back to Normal.
            if ((this.Height > 320) || (this.Width > 240))
            {
                this.WindowState = FormWindowState.Normal;
            }

            // Needs the separators, lektionen, letzteWahl and vokabeln assigned above, since it
            // splits and selects the lines.
            startTrainer();

            // Set after startTrainer because only vok1Weiter reads it; e.g. ersteSprache 1 asks
            // slot i*2+1 and shows the answer from slot i*2.
            summand = 1;

            if (ersteSprache == 1)
            {
                summand = -1;
            }
        }

        protected override void Dispose(bool disposing)
        {
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.themaLabel = new System.Windows.Forms.Label();
            this.vokabel1Label = new System.Windows.Forms.Label();
            this.vokabel2Label = new System.Windows.Forms.Label();
            this.rechterButton = new System.Windows.Forms.Button();
            this.linkerButton = new System.Windows.Forms.Button();
            this.mittlererButton = new System.Windows.Forms.Button();
           
            // 
            // themaLabel
            // 
            this.themaLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.themaLabel.Location = new System.Drawing.Point(0, 224);
            this.themaLabel.Size = new System.Drawing.Size(240, 16);
            
            //
            //vokabel1Label
            //
            this.vokabel1Label.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Bold);
            this.vokabel1Label.ForeColor = System.Drawing.Color.Blue;
            this.vokabel1Label.Location = new System.Drawing.Point(0, 24);
            this.vokabel1Label.Size = new System.Drawing.Size(240, 88);
            this.vokabel1Label.TextAlign = ContentAlignment.MiddleCenter;

            //
            //vokabel2Label
            //
            this.vokabel2Label.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Bold);
            this.vokabel2Label.Location = new System.Drawing.Point(0, 128);
            this.vokabel2Label.Size = new System.Drawing.Size(240, 88);
            this.vokabel2Label.TextAlign = ContentAlignment.MiddleCenter;

            //
            //rechterButton
            //
            this.rechterButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Bold);
            this.rechterButton.Location = new System.Drawing.Point(120, 240);
            this.rechterButton.Size = new System.Drawing.Size(120, 48);
            rechterButton.Text = "START";
            this.rechterButton.Click += new EventHandler(rechterButton_Click);

            //
            //linkerButton
            //
            this.linkerButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Bold);
            this.linkerButton.Location = new System.Drawing.Point(0, 240);
            this.linkerButton.Size = new System.Drawing.Size(120, 48);
            this.linkerButton.Click += new EventHandler(this.linkerButton_Click);

            //
            //mittlererButton
            //
            this.mittlererButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold);
            this.mittlererButton.Location = new System.Drawing.Point(0, 288);
            this.mittlererButton.Size = new System.Drawing.Size(240, 32);
            this.mittlererButton.Text = "STOP";
            this.mittlererButton.Click += new EventHandler(this.mittlererButton_Click);

            this.ClientSize = new System.Drawing.Size(234, 320);
            this.ControlBox = false;
            this.Controls.Add(this.mittlererButton);
            this.Controls.Add(this.linkerButton);
            this.Controls.Add(this.rechterButton);
            this.Controls.Add(this.vokabel2Label);
            this.Controls.Add(this.vokabel1Label);
            this.Controls.Add(this.themaLabel);
            this.Text = "Trainer";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.KeyDown += new KeyEventHandler(this.Form2_KeyDown);
            
        }
        #endregion

        /*
        * Liest die Vokabelzeilen in die Felder ein (zwei Plätze je Zeile: die beiden Seiten und ihre Kisten), merkt sich
        * die gewählten Lektionen und bereitet den Trainer für START vor.
        */
        private void startTrainer()
        {
            // Both arrays get two slots per line, including lesson lines that are never trained.
            vokabelnFeldSprache = new string[vokabeln.Count * 2];
            kisteSprache = new int[vokabeln.Count * 2];
            vokabeln2 = new ArrayList();
            auswahl = new ArrayList();
            // Entries are lesson numbers counted from 1; blank pieces, such as the trailing one
            // speicherVokabeln writes after the last number, are skipped.
            foreach (string nummer in letzteWahl.Split(CsatzSeparator))
                if (nummer.Trim() != "")
                    auswahl.Add(int.Parse(nummer));

            for (int i = 0; i < vokabeln.Count; i++)
            {
                // int.Parse throws if a box field is present but not a whole number.
                string[] teile = ((string)vokabeln[i]).Split(Cseparator);
                vokabelnFeldSprache[i * 2] = teile[0];
                vokabelnFeldSprache[i * 2 + 1] = teile.Length > 1 ? teile[1] : "";
                // A line without boxes is new and starts in box 1.
                kisteSprache[i * 2] = teile.Length > 2 ? int.Parse(teile[2]) : 1;
                kisteSprache[i * 2 + 1] = teile.Length > 3 ? int.Parse(teile[3]) : 1;
                // Lesson lines are kept for speicherVokabeln but never trained. Without a chosen
                // lesson every word is trained.
                if (auswahl.Count == 0 && !lektionen.Contains(i))
                    vokabeln2.Add(i);
            }

            // Lesson n (counted from 1) starts at line lektionen[n - 1] and holds the
            // anzahlArray[n - 1] lines after it.
            foreach (int n in auswahl)
                for (int i = 1; i <= (int)anzahlArray[n - 1]; i++)
                    vokabeln2.Add((int)lektionen[n - 1] + i);

            themaLabel.Text = thema;
            linkerButton.Visible = false;
            // The right button reads "START" until the first press moves status on.
            status = "neu";
        }

        /*
        * Zählt die zu lernenden Vokabeln je Kiste auf der abgefragten Seite; der Index ist die Kistennummer.
        */
        private int[] anzahlenBestimmen(int[] kisten, int seite)
        {
            // Starting from maxKisten keeps the array long enough for naechsteKiste to read every
            // index up to maxKisten even when all words are in lower boxes.
            int groessteKiste = maxKisten;
            foreach (int i in vokabeln2)
                groessteKiste = Math.Max(groessteKiste, kisten[i * 2 + seite]);
            // Example: maxKisten 5 with trained boxes 1, 1 and 3 gives a length of 6, anzahl[1] =
            // 2 and anzahl[3] = 1; index 0 stays 0 unless a side is stored in box 0.
            int[] anzahl = new int[groessteKiste + 1];
            foreach (int i in vokabeln2)
                anzahl[kisten[i * 2 + seite]]++;
            return anzahl;
        }

        /*
        * Die Antwort war richtig: die abgefragte Seite kommt eine Kiste höher, höchstens in die Kiste maxKisten.
        */
        private void wahrWeiter()
        {
            // With maxKisten 5, a side in box 4 moves to 5 and one already in 5 stays there.
            if (kisteSprache[(int)en.Current] < maxKisten)
                kisteSprache[(int)en.Current]++;
            richtigBeantwortet++;
            holNaechstes();
        }

        /*
        * Die Antwort war falsch: die abgefragte Seite kommt zurück in die Kiste 1.
        */
        private void falschWeiter()
        {
            // The current enumerator was built from an earlier snapshot, so this side is not asked
            // again from it even though it now sits in box 1.
            kisteSprache[(int)en.Current] = 1;
            falschBeantwortet++;
            holNaechstes();
        }

        /*
        * Holt sich alle Vokabeln der gewählten Kiste in zufälliger Reihenfolge.
        */
        private IEnumerator holGemischtenKistenEnumerator(int kiste)
        {
            return this.mischen(this.indexListeAktuelleKiste(kiste)).GetEnumerator();
        }

        private IEnumerator holUngemischtenKistenEnumerator(int kiste)
        {
            return this.indexListeAktuelleKiste(kiste).GetEnumerator();
        }

        /*
        * Bildet einen Array mit Indizes der Vokabeln, die sich in der in der Hauptform übergebenen Kiste befinden. 
        */
        private int[] indexListeAktuelleKiste(int kiste)
        {
            // Requires anzahlen computed from the current kisteSprache; if a count were stale the
            // array length would not match the number of matches below.
            indizesAktuelleKiste = new int[anzahlen[kiste]];
            int s = 0;
            for (int i = 0; i < vokabeln2.Count; i++)
                if (kisteSprache[(int)vokabeln2[i] * 2 + ersteSprache] == kiste)
                {
                    // Stores the asked side's slot (line*2 + ersteSprache), not the line number.
                    indizesAktuelleKiste[s++] = (int)vokabeln2[i] * 2 + ersteSprache;
                }
            return indizesAktuelleKiste;
        }

        /*
        * Mischt den übergebenen Array zufällig und liefert den gemischten Array zurück.
        */
        private int[] mischen(int[] feld)
        {
            // Draws without replacement: each round picks a random position among the first idx+1
            // entries, copies it out and moves the last untaken entry into the gap, so feld is
            // overwritten and must not be reused afterwards.
            int[] copy = new int[feld.Length];
            int zufall;
            int idx = feld.Length - 1;
            for (int i = 0; i < feld.Length; i++)
            {
                // NextDouble is below 1, so the result lies from 0 to idx; e.g. idx 2 gives floor
                // of a value below 2.999999, i.e. 0, 1 or 2.
                zufall = (int)(r.NextDouble() * (idx + 0.999999));
                copy[i] = feld[zufall];
                feld[zufall] = feld[idx];
                idx--;
            }
            return copy;
        }

        /*
        * Schreibt die geänderten Vokabeln in eine Datei.
        */
        private void speicherVokabeln()
        {
            Cursor.Current = Cursors.WaitCursor;
            // The file is replaced, not appended to; every value this form did not change is
            // rewritten from what it was given.
            File.Delete(dateiName);
            string pack;
            StreamWriter TxtFile = File.CreateText(dateiName);
                TxtFile.WriteLine(sprache1);
                TxtFile.WriteLine(sprache2);
                TxtFile.WriteLine(thema);
                
                // Writes letztesMal[0..6] numbered 1 to 7, then letztesMal[7..13] under "lMal2",
                // again numbered 1 to 7.
                for (int i = 0; i < 7; i++)
                    TxtFile.WriteLine("lMal" + separator + (i + 1) + separator + letztesMal[i]);

                for (int i = 7; i < 14; i++)
                    TxtFile.WriteLine("lMal2" + separator + (i - 6) + separator + letztesMal[i]);
               
                pack = "letzteWahl" + separator;
                
                for (int i = 0; i < auswahl.Count; i++)
                {
                    // Each lesson number is followed by satzSeparator, leaving a trailing
                    // separator that startTrainer skips when it reads the line back.
                    pack += (int)auswahl[i]+satzSeparator;
                }

                TxtFile.WriteLine(pack);

                
                // Steps over lines, not slots: i/2 is the line number and i, i+1 its two sides.
                for (int i = 0; i < vokabelnFeldSprache.Length; i += 2)
                {
                    if (vokabelnFeldSprache[i] != null)
                    {
                        // Lines whose first field is one of these markers are written back exactly
                        // as read; all others are rebuilt from both sides and their current boxes.
                        if (vokabelnFeldSprache[i].Equals("l") || vokabelnFeldSprache[i].Equals("ll") || vokabelnFeldSprache[i].Equals("lll") || vokabelnFeldSprache[i].Equals("llll"))
                        {
                            pack = (string)vokabeln[i / 2];
                        }
                        else
                        { 
                            pack = vokabelnFeldSprache[i] + separator + vokabelnFeldSprache[i + 1] + separator + kisteSprache[i] + separator + kisteSprache[i + 1];
                        }
                        TxtFile.WriteLine(pack);
                    }
                }
                
                TxtFile.Flush();
                TxtFile.Close();
            Cursor.Current = Cursors.Default;
        }

        /*
        * Holt die Tasten der externen Tastatur ein und ruft die dazugehörigen Methoden auf.
        */
        private void Form2_KeyDown(object sender, KeyEventArgs e)
        {
            // Every key event starts a fresh step; see bearbeitet for why the later checks skip
            // after one step.
            bearbeitet = 0;
            // Only F21 triggers an action; which step runs then depends on the arrow key held at
            // that moment: Down stops and saves, Right advances or scores right, Left scores
            // wrong.
            if (e.KeyCode == Keys.F21)
            {
                if (status.Equals("neu"))
                {
                    if ((GetAsyncKeyState(Keys.Down)) < 0)
                    {
                        speicherVokabeln();
                        ende();
                    }

                    if ((GetAsyncKeyState(Keys.Right)) < 0)
                    {
                        linkerButton.Text = "";
                        rechterButton.Text = ">>>";
                        neuWeiter();
                    }
                }
                if (status.Equals("vok1"))
                {
                    if (bearbeitet == 0)
                    {
                        if ((GetAsyncKeyState(Keys.Down)) < 0)
                        {
                            speicherVokabeln();
                            ende();
                        }

                        if ((GetAsyncKeyState(Keys.Right)) < 0)
                        {
                            linkerButton.Visible = true;
                            linkerButton.Text = "FALSCH";
                            rechterButton.Text = "RICHTIG";
                            vok1Weiter();
                        }
                    }
                }
                if (status.Equals("wahrfalsch"))
                {
                    if (bearbeitet == 0)
                    {
                        if ((GetAsyncKeyState(Keys.Down)) < 0)
                        {
                            speicherVokabeln();
                            ende();
                        }

                        if ((GetAsyncKeyState(Keys.Right)) < 0)
                        {
                            linkerButton.Text = "";
                            rechterButton.Text = ">>>";
                            wahrWeiter();
                        }
                        if ((GetAsyncKeyState(Keys.Left)) < 0)
                        {
                            linkerButton.Text = "";
                            rechterButton.Text = ">>>";
                            falschWeiter();
                        }
                    }
                }
            }
        }

        /*
        * Holt die Berührungen des Bildschirmts ein bzw. die Betätigungen der Buttons und ruft die dazugehörigen Methoden auf.
        */
        private void rechterButton_Click(object sender, EventArgs e)
        {
            // Unlike the keys, the right button only advances or scores right; wrong answers go
            // through linkerButton_Click.
            bearbeitet = 0;
            // No bearbeitet check is needed here, because neuWeiter sets bearbeitet to 1 after
            // showing a question, which stops the "vok1" block below from running for the same
            // click.
            if (status.Equals("neu"))
            {
                linkerButton.Text = "";
                rechterButton.Text = ">>>";
                neuWeiter();
            }
            if (status.Equals("vok1"))
            {
                if (bearbeitet == 0)
                {
                    linkerButton.Visible = true;
                    linkerButton.Text = "FALSCH";
                    rechterButton.Text = "RICHTIG";
                    vok1Weiter();
                }
            }
            if (status.Equals("wahrfalsch"))
            {
                if (bearbeitet == 0)
                {
                    linkerButton.Text = "";
                    rechterButton.Text = ">>>";
                    wahrWeiter();
                }
            }
        }

        /*
        * Methode wird augerufen, wenn die letzte Kiste bearbeitet wurd.
        */
        private void ende()
        {
            // Set before closing, so any status check that follows in the calling handler matches
            // nothing.
            status = "fertig";
            this.Close();
        }

        /*
        * Liefert die erste Vokabel der Kiste zum Lernen.
        */
        private void neuWeiter()
        {
            // Counts must be fresh before the enumerator is built, because indexListeAktuelleKiste
            // sizes its array from anzahlen[kiste].
            anzahlen = anzahlenBestimmen(kisteSprache, ersteSprache);
            en = holGemischtenKistenEnumerator(kiste);
            keinSatz = false;

            // An empty starting box means there is nothing to ask, so the session saves and closes
            // at once.
            if (en.MoveNext())
            {

                string text = vokabelnFeldSprache[(int)en.Current];
                string[] teiltext = text.Split(CsatzSeparator);
                
                // Any anzeige other than 0 or 1 keeps the whole side, so all of its parts are
                // shown on separate lines.
                if (anzeige == 0)
                {
                    text = teiltext[0];
                }

                if (anzeige == 1)
                {
                    if (teiltext.Length == 2 && (teiltext[1] != null))
                    {
                        teiltext[1] = teiltext[1].Trim();
                        if (!teiltext[1].Equals(""))
                        {
                            text = teiltext[1];
                        }
                        else
                        {
                            text = teiltext[0];
                            keinSatz = true;
                        }
                    }
                    else
                    {
                        text = teiltext[0];
                        keinSatz = true;
                    }
                }
                
                // After the 0 and 1 branches the text no longer holds the separator, so the 0.75
                // factor below applies only for other anzeige values whose side has exactly two
                // parts.
                teiltext = text.Split(CsatzSeparator);
   
                float fontSize = 16f;
                if (text.Length > 50 && text.Length < 125)
                {
                    // Integer division gives steps of 2 points per 25 characters: 60 characters
                    // give 16 - (2 - 1) * 2 = 14, 75 give 12, 100 to 124 give 10.
                    fontSize = 16 - ((text.Length / 25) - 1) * 2;
                }
                
                if (teiltext.Length == 2)
                    fontSize = fontSize * 0.75f;

                // Checked last, so texts of 125 characters or more always get 8 points, whatever
                // the factor above gave.
                if (text.Length >= 125)
                    fontSize = 8;

                text = "";
                vokabel1Label.Font = new Font("Microsoft Sans Serif", fontSize, System.Drawing.FontStyle.Bold);
                vokabel1Label.ForeColor = System.Drawing.Color.Blue;
                
                for (int i = 0; i < teiltext.Length; i++)
                    text = text + teiltext[i] + "\r\n\r\n";
                
                vokabel1Label.Text = text;
                vokabel2Label.Text = "";
                status = "vok1";
                this.bearbeitet = 1;
                this.Focus();
                // In "praxis" mode the answer is shown together with the question, leaving status
                // "wahrfalsch" so the next press scores it.
                if (modus.Equals("praxis"))
                {
                    vok1Weiter();
                }
               
            }
            else
            {
                speicherVokabeln();
                ende();
            }
        }

        /*
        * Liefert die Lern-Vokabel der Kiste zum Lernen. (Die beiden Ausgabe-Textboxes werden umgekehrt beschrieben.)
        */
        private void vok1Weiter()
        {
            string text = vokabelnFeldSprache[(int)en.Current + summand];
            string[] teiltext = text.Split(CsatzSeparator);

            if (anzeige == 0)
            {
                text = teiltext[0];
            }

            // Keeps both sides in step: if the question showed a first part because no second part
            // existed, the answer shows its first part too.
            if (keinSatz)
            {
                text = teiltext[0];
            }
            
            if (anzeige == 1 && !keinSatz)
            {
                if (teiltext.Length == 2 && (teiltext[1] != null))
                {
                    teiltext[1] = teiltext[1].Trim();
                    if (!teiltext[1].Equals(""))
                    {
                        text = teiltext[1];
                    }
                    else
                    {
                        text = teiltext[0];
                    }
                }
                else
                {
                    text = teiltext[0];
                }
            }
            
            // Cleared here so the next question starts without it; the question step sets it again
            // if needed.
            keinSatz = false;

            teiltext = text.Split(CsatzSeparator);
           
            float fontSize = 16f;
            if (text.Length > 50 && text.Length < 125)
            {
                fontSize = 16 - ((text.Length / 25) - 1) * 2;
            }

            if (teiltext.Length == 2)
                fontSize = fontSize * 0.75f;

            if (text.Length >= 125)
                fontSize = 8;

            text = "";
            vokabel2Label.Font = new Font("Microsoft Sans Serif", fontSize, System.Drawing.FontStyle.Bold);
            vokabel2Label.ForeColor = System.Drawing.Color.Black;

            for (int i = 0; i < teiltext.Length; i++)
                text = text + teiltext[i] + "\r\n\r\n";
            
            vokabel2Label.Text = text;
            // From here the right button or Right key calls wahrWeiter and the left button or Left
            // key calls falschWeiter.
            status = "wahrfalsch";
            this.bearbeitet = 1;
            this.Focus();

        }

        /*
        * Methode wird aufgerufen, wenn der Button "STOP" betätigt wird.
        */
        private void mittlererButton_Click(object sender, EventArgs e)
        {           
            // Saves on every stop, so box changes made so far are kept even when the session is
            // cut short.
            speicherVokabeln();
            ende();
        }

        /*
        * Methode wird aufgerufen, wenn der linke Button betätigt wird.
        */
        private void linkerButton_Click(object sender, EventArgs e)
        {
            linkerButton.Text = "";
            rechterButton.Text = ">>>";
            // Returns focus to the form, whose KeyDown handler drives the hardware key controls.
            this.Focus();
            falschWeiter();
        }

        /*
        * Jede Kiste wird entsprechend ihrer Nummer gewichtet. In einem Feld wird vermerkt, ob die Kiste Vokabeln beinhaltet (wahr, falsch).
        * Die gewichteten Zahlen werden aufeinander addiert. Danach wird der Bereich der gewichteten Zahlen berechnet, der den wahr-Feldern
        * entspricht. Eine Zufallszahl liefert eine Zahl in diesem Bereich bzw. ungültigen Bereich. Die zufällige Zahl erhält so die Nummer 
        * der auzusuchenden Kiste.
        */
        private int naechsteKiste(int max2)
        {
            // Boxes 1 to max2 are checked; gewichtung[i - 1] is box i's weight and
            // anzahlenBestimmen guarantees anzahlen reaches index max2.
            int max = max2 + 1;
            double zufall = r.NextDouble();
            int[] zutreffend = new int[max + 1];
            int zutreffendAnzahl = 0;
            int naechsteKiste = 0;
            double aufsummierung = 0;
            double counter = 0;
            int[] anzahlen = new int[9];
            double neuerBereich = 0;
            double alterBereich = 0;

            anzahlen = anzahlenBestimmen(kisteSprache, ersteSprache);

            for (int i = 1; i < max; i++)
            {
                if (anzahlen[i] > 0)
                {
                    aufsummierung = aufsummierung + gewichtung[i - 1];
                    zutreffend[i] = 1;
                    zutreffendAnzahl++;
                }
            }
            // 10 is the marker for "no box has words"; holNaechstes tests for it.
            if (aufsummierung == 0)
                naechsteKiste = 10;
            else
            {
                for (int i = 1; i < max; i++)
                {
                    counter += gewichtung[i - 1] * zutreffend[i];
                    if (zutreffend[i] == 1)
                    {
                        // Upper end of box i's share of the range 0 to 1; empty boxes add nothing,
                        // so their range has zero width. Example: only boxes 1 and 3 hold words,
                        // sum 0.35 + 0.15 = 0.50, box 1 gets 0 to 0.70 and box 3 gets 0.70 to 1.0,
                        // so a draw of 0.8 picks box 3.
                        neuerBereich = (counter / aufsummierung);

                        if (zufall < (neuerBereich) && zufall > alterBereich)
                        {
                            naechsteKiste = i;
                        }
                    }
                    // Carried on even for empty boxes so the next non-empty box's range starts
                    // where the last non-empty one ended.
                    alterBereich = neuerBereich;
                }
            }
            return naechsteKiste;
        }

        /*
        * Methode sucht in der gewünschten Kiste die jeweils nächste Vokabel. Wenn keine Vokabel mehr in der Kiste ist, 
        * (und lernmethode = 0- also ohne Kistenrücksprung, in der letzten Kiste die Kiste aber noch ungleich 10 ist 
        * (10 ist der Wert, der eine Nichtfindung signalisiert)) wird die nächste aufgerufen. Wird die nächste Vokabel der laufenden Kiste angezeigt,
        * wird sofort die Lernvokabel aufgerufe, wenn modus = "praxis".
        */
        private void holNaechstes()
        {
            if (lernmethode == 2)
            {
                // Under lernmethode 2 a new box is drawn before every question, and the enumerator
                // is rebuilt from that box's current contents.
                kiste = naechsteKiste(maxKisten);

                if (!(kiste == 10))
                {
                    themaLabel.Text = themaLabel.Text + "Fach " + kiste + ")";
                    anzahlen = anzahlenBestimmen(kisteSprache, ersteSprache);
                    en = holGemischtenKistenEnumerator(kiste);
                }
            }

            if (!(kiste == 10))
            {
                
                // Under lernmethode 0 only the starting box is ever enumerated, so its words are
                // asked once each and then the session saves and ends.
                if (en.MoveNext())
                {
                    
                    string text = vokabelnFeldSprache[(int)en.Current];
                    string[] teiltext = text.Split(CsatzSeparator);

                    if (anzeige == 0)
                    {
                        text = teiltext[0];
                    }

                    if (anzeige == 1)
                    {
                        if (teiltext.Length == 2 && (teiltext[1] != null))
                        {
                            teiltext[1] = teiltext[1].Trim();
                            if (!teiltext[1].Equals(""))
                            {
                                text = teiltext[1];
                            }
                            else
                            {
                                text = teiltext[0];
                                keinSatz = true;
                            }
                        }
                        else
                        {
                            text = teiltext[0];
                            keinSatz = true;
                        }
                    }

                    
                    teiltext = text.Split(CsatzSeparator);
                    
                    float fontSize = 16f;
                    if (text.Length > 50 && text.Length < 125)
                    {
                        fontSize = 16 - ((text.Length / 25) - 1) * 2;
                    }

                    if (teiltext.Length == 2)
                        fontSize = fontSize * 0.75f;

                    if (text.Length >= 125)
                        fontSize = 8;

                    text = "";
                    vokabel1Label.Font = new Font("Microsoft Sans Serif", fontSize, System.Drawing.FontStyle.Bold);
                    vokabel1Label.ForeColor = System.Drawing.Color.Blue;

                    for (int i = 0; i < teiltext.Length; i++)
                        text = text + teiltext[i] + "\r\n\r\n";
                    
                    vokabel1Label.Text = text;
                    vokabel2Label.Text = "";
                    status = "vok1";
                    this.bearbeitet = 1;
                    this.Focus();
                    if (modus.Equals("praxis"))
                    {
                        vok1Weiter();
                    }
                }
                else if (lernmethode == 1)
                {
                    kiste = naechsteKiste(maxKisten);

                    // When the draw returns 10 nothing is shown and status stays unchanged.
                    if (!(kiste == 10))
                    {
                        anzahlen = anzahlenBestimmen(kisteSprache, ersteSprache);
                        en = holGemischtenKistenEnumerator(kiste);

                        if (en.MoveNext())
                        {
                            string text = vokabelnFeldSprache[(int)en.Current];
                            string[] teiltext = text.Split(CsatzSeparator);

                            if (anzeige == 0)
                            {
                                text = teiltext[0];
                            }

                            if (anzeige == 1)
                            {
                                if (teiltext.Length == 2 && (teiltext[1] != null))
                                {
                                    teiltext[1] = teiltext[1].Trim();
                                    if (!teiltext[1].Equals(""))
                                    {
                                        text = teiltext[1];
                                    }
                                    else
                                    {
                                        text = teiltext[0];
                                        keinSatz = true;
                                    }
                                }
                                else
                                {
                                    text = teiltext[0];
                                    keinSatz = true;
                                }
                            }

                            teiltext = text.Split(CsatzSeparator);
                            
                            float fontSize = 16f;
                            if (text.Length > 50 && text.Length < 125)
                            {
                                fontSize = 16 - ((text.Length / 25) - 1) * 2;
                            }


                            if (teiltext.Length == 2)
                                fontSize = fontSize * 0.75f;

                            if (text.Length >= 125)
                                fontSize = 8;

                            text = "";
                            vokabel1Label.Font = new Font("Microsoft Sans Serif", fontSize, System.Drawing.FontStyle.Bold);
                            vokabel1Label.ForeColor = System.Drawing.Color.Blue;

                            for (int i = 0; i < teiltext.Length; i++)
                                text = text + teiltext[i] + "\r\n\r\n";
                            
                            vokabel1Label.Text = text;
                            vokabel2Label.Text = "";
                            status = "vok1";
                            this.bearbeitet = 1;
                            this.Focus();
                            if (modus.Equals("praxis"))
                            {
                                vok1Weiter();
                            }
                        }
                    }
                }
                else
                {
                    // Reached under lernmethode 0 or 2 once the enumerator has no more words.
                    speicherVokabeln();
                    ende();
                }
            }
        }
    }
}
