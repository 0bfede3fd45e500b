/*
 * A Windows CE text editor form that loads a file of at most 64000 characters into a multiline
 * text box. It lets the user change the font, bold and word wrap, insert or bulk-replace text with
 * two separator strings, and write the text back. The constructor takes the path, both separators
 * and a control; the exits through cancel, a successful save and a too-large file make that
 * control visible and dispose the form. The three font handlers share fontname, fontsize and
 * fontstyle and rebuild the font from all three.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.IO;

namespace SmartDeviceApplication1
{
	public class Editor : System.Windows.Forms.Form
	{
		/// <summary>
		/// Counts TextChanged events; only inhaltTextBox_TextChanged reads it, to decide whether
		/// the character label gets the "* " mark.
		/// </summary>
		private int veraenderung = 0;
		public Editor()
		{
		}
		private System.Windows.Forms.TextBox inhaltTextBox;
		private System.Windows.Forms.Label dateiLabel;
		private System.Windows.Forms.Button cancelButton;
		private System.Windows.Forms.Button saveButton;
		private string dateiname;
		private string s;
		private Microsoft.WindowsCE.Forms.InputPanel inputPanel1;
		private System.Windows.Forms.SaveFileDialog saveFileDialog1;
		private System.Windows.Forms.Button saveAsButton;
		private System.Windows.Forms.Button inputButton;
		private System.Windows.Forms.CheckBox WordWrap;
		private System.Windows.Forms.NumericUpDown fontsizeUpDown;
		private System.Windows.Forms.ComboBox fontnameComboBox;
		/// <summary>
		/// Default font parts match the designer state: fettCheckBox starts checked and
		/// fontsizeUpDown starts at 10.
		/// </summary>
		private System.Drawing.FontStyle fontstyle = FontStyle.Bold;
		private string fontname = "Sans Serif";
		private float fontsize = 10;
		private System.Windows.Forms.CheckBox fettCheckBox;
		/// <summary>
		/// Control made visible again before the form disposes itself.
		/// </summary>
		private System.Windows.Forms.Control ctr;
		private System.Windows.Forms.Label zeichenLabel;
		/// <summary>
		/// Strings inserted by separatorButton and zeilenSeparatorButton, also shown as those
		/// buttons' captions.
		/// </summary>
		private string separator;
		private string zeilenSeparator;
		private System.Windows.Forms.Button separatorButton;
		private System.Windows.Forms.CheckBox allCheckBox;
		private System.Windows.Forms.Button zeilenSeparatorButton;
		public Editor(string dn, string s, string ss, Control ctr)
		{
			separator = s;
			zeilenSeparator = ss;

			InitializeComponent();
			separatorButton.Text = separator;
			zeilenSeparatorButton.Text = zeilenSeparator;
			fontnameComboBox.Text   = fontname;
			this.ctr = ctr;
			dateiname = dn;
			int lg = 0;
			string inhalt = "";
			// An empty name means a new file: nothing is read and the label shows "Neue Datei".
			if (!dateiname.Equals(""))
			{
				try
				{
					StreamReader textfile = new StreamReader(dn);
					char[] line = null;
					lg = 0;
					// Reads chunks of up to 10000 chars until end of file or until at least 64002
					// chars are read, so lg overshoots by at most one chunk. Example: a 70000-char
					// file stops after the seventh chunk with lg 70000 and is rejected below; a
					// file of exactly 64000 chars gives lg 64000 and is accepted.
					while (textfile.Peek() >= 0 && (lg < 64002)) 
					{
						line = new char[10000];
						int gelesen = textfile.Read(line, 0, line.Length);
						lg += gelesen;
						// Only the chars that Read returned become text.
						string a = new string(line, 0, gelesen);
						inhalt += a;
					}
					textfile.Close();
				} 
				catch (Exception ex)
				{
					MessageBox.Show("Fehler beim Einlesen der zu bearbeitenden Datei\r\n" + ex.ToString());
				}
				// After a read error lg holds the chars read so far, so text read before the error
				// still reaches the box when lg is at most 64000.
				if (lg>64000) 
				{
					MessageBox.Show("Die Datei \r\n" + dateiname + "\r\n ist zu groß für NCF 1.1, bitte am Desktop bearbeiten!\r\nGröße der Datei ist > 64 kB!");
					ctr.Visible=true;
					// Returns before the text box and label are filled.
					Dispose();
					return;
				}
				inhaltTextBox.Text = inhalt;
				dateiLabel.Text = dateiname;
			} 
			else
				dateiLabel.Text = "Neue Datei";
			// Loading counts as the first change, also where no text was loaded.
			veraenderung = 1;
		}
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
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
			this.inhaltTextBox = new System.Windows.Forms.TextBox();
			this.dateiLabel = new System.Windows.Forms.Label();
			this.cancelButton = new System.Windows.Forms.Button();
			this.saveButton = new System.Windows.Forms.Button();
			this.inputPanel1 = new Microsoft.WindowsCE.Forms.InputPanel();
			this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
			this.saveAsButton = new System.Windows.Forms.Button();
			this.inputButton = new System.Windows.Forms.Button();
			this.WordWrap = new System.Windows.Forms.CheckBox();
			this.fontsizeUpDown = new System.Windows.Forms.NumericUpDown();
			this.fontnameComboBox = new System.Windows.Forms.ComboBox();
			this.fettCheckBox = new System.Windows.Forms.CheckBox();
			this.zeichenLabel = new System.Windows.Forms.Label();
			this.separatorButton = new System.Windows.Forms.Button();
			this.zeilenSeparatorButton = new System.Windows.Forms.Button();
			this.allCheckBox = new System.Windows.Forms.CheckBox();
			// 
			// inhaltTextBox
			// 
			this.inhaltTextBox.AcceptsTab = true;
			this.inhaltTextBox.Font = new System.Drawing.Font("MS Reference Sans Serif", 9.75F, System.Drawing.FontStyle.Bold);
			this.inhaltTextBox.MaxLength = 10000000;
			this.inhaltTextBox.Multiline = true;
			this.inhaltTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both;
			this.inhaltTextBox.Size = new System.Drawing.Size(240, 200);
			this.inhaltTextBox.Text = "";
			this.inhaltTextBox.WordWrap = false;
			this.inhaltTextBox.GotFocus += new System.EventHandler(this.inhaltTextBox_GotFocus);
			this.inhaltTextBox.TextChanged += new System.EventHandler(this.inhaltTextBox_TextChanged);
			// 
			// dateiLabel
			// 
			this.dateiLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
			this.dateiLabel.Location = new System.Drawing.Point(0, 224);
			this.dateiLabel.Size = new System.Drawing.Size(232, 16);
			this.dateiLabel.ParentChanged += new System.EventHandler(this.dateiLabel_ParentChanged);
			// 
			// cancelButton
			// 
			this.cancelButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Bold);
			this.cancelButton.Location = new System.Drawing.Point(0, 264);
			this.cancelButton.Size = new System.Drawing.Size(120, 24);
			this.cancelButton.Text = "CANCEL";
			this.cancelButton.Click += new System.EventHandler(this.cancelButton_Click);
			// 
			// saveButton
			// 
			this.saveButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Bold);
			this.saveButton.Location = new System.Drawing.Point(120, 240);
			this.saveButton.Size = new System.Drawing.Size(120, 24);
			this.saveButton.Text = "SAVE";
			this.saveButton.Click += new System.EventHandler(this.saveButton_Click);
			// 
			// saveFileDialog1
			// 
			this.saveFileDialog1.Filter = "csv-Dateien|*.csv|txt-Dateien|*.txt|alle Dateien|*.*";
			// 
			// saveAsButton
			// 
			this.saveAsButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Bold);
			this.saveAsButton.Location = new System.Drawing.Point(120, 264);
			this.saveAsButton.Size = new System.Drawing.Size(120, 24);
			this.saveAsButton.Text = "SAVE AS";
			this.saveAsButton.Click += new System.EventHandler(this.saveAsButton_Click);
			// 
			// inputButton
			// 
			this.inputButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Bold);
			this.inputButton.Location = new System.Drawing.Point(0, 240);
			this.inputButton.Size = new System.Drawing.Size(120, 24);
			this.inputButton.Text = "INPUT";
			this.inputButton.Click += new System.EventHandler(this.inputButton_Click);
			// 
			// WordWrap
			// 
			this.WordWrap.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
			this.WordWrap.Location = new System.Drawing.Point(200, 200);
			this.WordWrap.Size = new System.Drawing.Size(48, 16);
			this.WordWrap.Text = "WW";
			this.WordWrap.CheckStateChanged += new System.EventHandler(this.WordWrap_CheckStateChanged);
			// 
			// fontsizeUpDown
			// 
			this.fontsizeUpDown.Location = new System.Drawing.Point(80, 296);
			this.fontsizeUpDown.Maximum = new System.Decimal(new int[] {
																		   20,
																		   0,
																		   0,
																		   0});
			this.fontsizeUpDown.Minimum = new System.Decimal(new int[] {
																		   8,
																		   0,
																		   0,
																		   0});
			this.fontsizeUpDown.Size = new System.Drawing.Size(48, 20);
			this.fontsizeUpDown.Value = new System.Decimal(new int[] {
																		 10,
																		 0,
																		 0,
																		 0});
			this.fontsizeUpDown.ValueChanged += new System.EventHandler(this.fontsizeUpDown_ValueChanged);
			// 
			// fontnameComboBox
			// 
			this.fontnameComboBox.Font = new System.Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Regular);
			this.fontnameComboBox.Items.Add("Courier New");
			this.fontnameComboBox.Items.Add("Sans Serif");
			this.fontnameComboBox.Location = new System.Drawing.Point(0, 296);
			this.fontnameComboBox.Size = new System.Drawing.Size(80, 24);
			this.fontnameComboBox.SelectedIndexChanged += new System.EventHandler(this.fontnameComboBox_SelectedIndexChanged);
			// 
			// fettCheckBox
			// 
			this.fettCheckBox.Checked = true;
			this.fettCheckBox.CheckState = System.Windows.Forms.CheckState.Checked;
			this.fettCheckBox.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold);
			this.fettCheckBox.Location = new System.Drawing.Point(168, 200);
			this.fettCheckBox.Size = new System.Drawing.Size(32, 16);
			this.fettCheckBox.Text = "F";
			this.fettCheckBox.CheckStateChanged += new System.EventHandler(this.fettCheckBox_CheckStateChanged);
			// 
			// zeichenLabel
			// 
			this.zeichenLabel.Location = new System.Drawing.Point(0, 200);
			this.zeichenLabel.Size = new System.Drawing.Size(168, 16);
			// 
			// separatorButton
			// 
			this.separatorButton.Location = new System.Drawing.Point(136, 296);
			this.separatorButton.Size = new System.Drawing.Size(24, 24);
			this.separatorButton.Text = "button3";
			this.separatorButton.Click += new System.EventHandler(this.separatorButton_Click);
			// 
			// zeilenSeparatorButton
			// 
			this.zeilenSeparatorButton.Location = new System.Drawing.Point(168, 296);
			this.zeilenSeparatorButton.Size = new System.Drawing.Size(24, 24);
			this.zeilenSeparatorButton.Text = "button4";
			this.zeilenSeparatorButton.Click += new System.EventHandler(this.zeilenSeparatorButton_Click);
			// 
			// allCheckBox
			// 
			this.allCheckBox.Location = new System.Drawing.Point(200, 296);
			this.allCheckBox.Size = new System.Drawing.Size(40, 16);
			this.allCheckBox.Text = "ALL";
			// 
			// Editor
			// 
			this.ClientSize = new System.Drawing.Size(234, 328);
			this.Controls.Add(this.allCheckBox);
			this.Controls.Add(this.zeilenSeparatorButton);
			this.Controls.Add(this.separatorButton);
			this.Controls.Add(this.zeichenLabel);
			this.Controls.Add(this.fettCheckBox);
			this.Controls.Add(this.fontnameComboBox);
			this.Controls.Add(this.fontsizeUpDown);
			this.Controls.Add(this.WordWrap);
			this.Controls.Add(this.inputButton);
			this.Controls.Add(this.saveAsButton);
			this.Controls.Add(this.saveButton);
			this.Controls.Add(this.cancelButton);
			this.Controls.Add(this.dateiLabel);
			this.Controls.Add(this.inhaltTextBox);
			this.Text = "Editor";
			this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
			this.Load += new System.EventHandler(this.Editor_Load);
		}
		#endregion

		private void inhaltTextBox_TextChanged(object sender, System.EventArgs e)
		{
			// The constructor counts loading the file as the first change, so only a count above 1
			// marks the text as edited with "* ".
			veraenderung++;
			zeichenLabel.ForeColor = Color.Black;
			// Example: 63500 chars shows "63500/64000, noch 500 Zeichen", red because it is above
			// 63000; above 64000 a message also appears on every further change.
			zeichenLabel.Text = inhaltTextBox.Text.Length + "/64000, noch " + (64000 - inhaltTextBox.Text.Length) + " Zeichen";
			if (veraenderung>1) 
				zeichenLabel.Text = "* "+zeichenLabel.Text;
			if (inhaltTextBox.Text.Length>63000) 
				zeichenLabel.ForeColor = Color.Red;
			if (inhaltTextBox.Text.Length>64000) 
			{
				zeichenLabel.ForeColor = Color.Red;
				MessageBox.Show("Datei ist zu groß zum Weiterbearbeiten! Maximal 64000 Zeichen!");
			} 
		}

		private void cancelButton_Click(object sender, System.EventArgs e)
		{
			// Edits are dropped without a prompt.
			ctr.Visible=true;
			this.Dispose();
		}

		private void saveButton_Click(object sender, System.EventArgs e)
		{
			// With no file name the user is asked for one; if the dialog is cancelled dateiname
			// stays empty, nothing is written and the form stays open.
			if (dateiname.Equals(""))
			{
				DialogResult result = saveFileDialog1.ShowDialog();
				if (result == DialogResult.OK)
				{
					dateiname = saveFileDialog1.FileName;
				}
			}
			if (!dateiname.Equals(""))
			{
				Cursor.Current = Cursors.WaitCursor;
				try
				{
					// Writes the whole box text, replacing any existing file content; the form
					// closes only after the write succeeds.
					StreamWriter datei = new StreamWriter(dateiname);
					datei.Write(inhaltTextBox.Text);
					datei.Flush();
					datei.Close();
				}
				catch (Exception ex)
				{
					// The editor stays open with the text when the file can't be written.
					Cursor.Current = Cursors.Default;
					MessageBox.Show("Fehler beim Speichern der Datei\r\n" + ex.Message);
					return;
				}
				Cursor.Current = Cursors.Default;
				ctr.Visible=true;
				this.Dispose();
				
			}
		}
		private void inputPanel1_EnabledChanged(object sender, System.EventArgs e)
		{
		
		}

		private void saveAsButton_Click(object sender, System.EventArgs e)
		{
			// The dialog starts at the current name. Writing happens only for a chosen name that
			// differs from dateiname; cancelling or picking the same name leaves the form open and
			// writes nothing.
			saveFileDialog1.FileName = dateiname;
			string newFile = "";
			DialogResult result = saveFileDialog1.ShowDialog();
			if (result == DialogResult.OK)
			{
				newFile = saveFileDialog1.FileName;
			}
			if (!newFile.Equals("") && !newFile.Equals(dateiname))
			{
				Cursor.Current = Cursors.WaitCursor;
				try
				{
					StreamWriter datei = new StreamWriter(newFile);
					datei.Write(inhaltTextBox.Text);
					datei.Flush();
					datei.Close();
				}
				catch (Exception ex)
				{
					Cursor.Current = Cursors.Default;
					MessageBox.Show("Fehler beim Speichern der Datei\r\n" + ex.Message);
					return;
				}
				Cursor.Current = Cursors.Default;
				ctr.Visible=true;
				this.Dispose();
				
			}
		}

		private void inhaltTextBox_GotFocus(object sender, System.EventArgs e)
		{
			// Focusing the text box and the INPUT button both show the on-screen input panel.
			this.inputPanel1.Enabled = true;
		}

		private void inputButton_Click(object sender, System.EventArgs e)
		{
			this.inputPanel1.Enabled = true;	
		}

		private void WordWrap_CheckStateChanged(object sender, System.EventArgs e)
		{
			if (WordWrap.Checked)
				inhaltTextBox.WordWrap = true;
			else
				inhaltTextBox.WordWrap = false;
		}

		private void fontsizeUpDown_ValueChanged(object sender, System.EventArgs e)
		{
			// The control keeps the value between 8 and 20.
			fontsize = (float)fontsizeUpDown.Value;
			inhaltTextBox.Font = new Font(fontname,fontsize,fontstyle);
		}

		private void fettCheckBox_CheckStateChanged(object sender, System.EventArgs e)
		{
			if (fettCheckBox.Checked)
				fontstyle = FontStyle.Bold;
			else
				fontstyle = FontStyle.Regular;
			inhaltTextBox.Font = new Font(fontname,fontsize,fontstyle);
		}

		private void fontnameComboBox_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// Takes the combo's text, so the new font uses whichever of its two items is chosen.
			fontname = fontnameComboBox.Text;
			inhaltTextBox.Font = new Font(fontname,fontsize,fontstyle);
		}

		private void dateiLabel_ParentChanged(object sender, System.EventArgs e)
		{
		
		}

		private void Editor_Load(object sender, System.EventArgs e)
		{
		
		}

		private void separatorButton_Click(object sender, System.EventArgs e)
		{
			// In ALL mode the selected text is replaced everywhere, only after the user answers
			// Yes.
			if (allCheckBox.Checked)
			{
				DialogResult d = MessageBox.Show("Achtung, ALL-Modus aktiviert, d.h. alle Zeichenfolgen, die ihrer Auswahl entsprechen, werden durch " + separator 
					+ " ersetzt.\r\nWollen Sie das?", "ACHTUNG!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);
				if (d.Equals(DialogResult.Yes)) 
				{
					string auswahl = "";
					inhaltTextBox.Focus();
					if (inhaltTextBox.SelectionLength>0) 
					{
						// Without a selection auswahl stays empty, the loop below never runs, and
						// the box is reassigned its own text.
						auswahl = inhaltTextBox.Text.Substring(inhaltTextBox.SelectionStart,inhaltTextBox.SelectionLength);
					}
					string satz = inhaltTextBox.Text;
					string ausgabe = "";
					int tmp = 0;
					// Replaces every match of the selection with the separator, left to right and
					// without overlap. Example: text "a;b;c", selection ";", gives "a" + sep + "b"
					// + sep + "c". The loop runs up to the last position a match can start at; an
					// empty selection matches nothing.
					for (int i = 0; auswahl.Length > 0 && i <= satz.Length-auswahl.Length; i++) 
					{
						if (satz.Substring(i,auswahl.Length).Equals(auswahl)) 
						{
							try 
							{
								ausgabe += satz.Substring(tmp,i-tmp) + separator;
							} 
							catch (Exception ex) 
							{
								MessageBox.Show(i + " " + satz.Length);
							}
							tmp = i + auswahl.Length;
							// Skips the rest of the match; the loop's i++ then resumes the scan
							// right at the match end.
							i = i + auswahl.Length - 1;
						}
					}
					// Appends the tail after the last match; with no match tmp is still 0 and the
					// whole text is kept.
					ausgabe += satz.Substring(tmp);
					inhaltTextBox.Text = ausgabe;
				}
			}
			else 
			{
				inhaltTextBox.Focus();
				// Inserts the separator at the caret and puts the caret right after it.
				int auswahl = inhaltTextBox.SelectionStart;
				string anfang = inhaltTextBox.Text.Substring(0,auswahl);
				string ende = inhaltTextBox.Text.Substring(auswahl);
				inhaltTextBox.Text = anfang + separator + ende;
				inhaltTextBox.SelectionStart = auswahl+separator.Length;
			}
		}

		/// <summary>
		/// Same steps as separatorButton_Click with zeilenSeparator: ALL mode replaces every match
		/// of the selection after a Yes, otherwise the string is inserted at the caret.
		/// </summary>
		private void zeilenSeparatorButton_Click(object sender, System.EventArgs e)
		{
			if (allCheckBox.Checked)
			{
				DialogResult d = MessageBox.Show("Achtung, ALL-Modus aktiviert, d.h. alle Zeichenfolgen, die ihrer Auswahl entsprechen, werden durch " + zeilenSeparator 
					+ " ersetzt.\r\nWollen Sie das?", "ACHTUNG!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);
				if (d.Equals(DialogResult.Yes)) 
				{
					string auswahl = "";
					inhaltTextBox.Focus();
					if (inhaltTextBox.SelectionLength>0) 
					{
						auswahl = inhaltTextBox.Text.Substring(inhaltTextBox.SelectionStart,inhaltTextBox.SelectionLength);
					}

					string satz = inhaltTextBox.Text;
					string ausgabe = "";
					int tmp = 0;
					// Scans left to right without overlap; after a match i jumps to its last char
					// so the loop's i++ resumes at the match end. Example: "x\ny" with selection
					// "\n" gives "x" + zeilenSeparator + "y".
					for (int i = 0; auswahl.Length > 0 && i <= satz.Length-auswahl.Length; i++) 
					{
						if (satz.Substring(i,auswahl.Length).Equals(auswahl)) 
						{
							ausgabe += satz.Substring(tmp,i-tmp) + zeilenSeparator;
							tmp = i + auswahl.Length;
							i = i + auswahl.Length - 1;
						}
					}
					ausgabe += satz.Substring(tmp);
					inhaltTextBox.Text = ausgabe;
				}
			}
			else 
			{
				inhaltTextBox.Focus();
				int auswahl = inhaltTextBox.SelectionStart;
				string anfang = inhaltTextBox.Text.Substring(0,auswahl);
				string ende = inhaltTextBox.Text.Substring(auswahl);
				inhaltTextBox.Text = anfang + zeilenSeparator + ende;
				// Moves the caret right after the inserted string, so repeated clicks append in
				// order.
				inhaltTextBox.SelectionStart = auswahl+zeilenSeparator.Length;
			}
		}
	}
}
