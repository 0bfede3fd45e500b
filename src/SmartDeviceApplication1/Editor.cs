using System;
using System.Drawing;
using System.Windows.Forms;
using System.IO;

namespace SmartDeviceApplication1
{
	public class Editor : System.Windows.Forms.Form
	{
		private int veraenderung = 0;
		public Editor()
		{
		}
		private System.Windows.Forms.TextBox textBox1;
		private System.Windows.Forms.Label dateiLabel;
		private System.Windows.Forms.Button cancelButton;
		private System.Windows.Forms.Button saveButton;
		private string dateiname;
		private string s;
		private Microsoft.WindowsCE.Forms.InputPanel inputPanel1;
		private System.Windows.Forms.SaveFileDialog saveFileDialog1;
		private System.Windows.Forms.Button button1;
		private System.Windows.Forms.Button button2;
		private System.Windows.Forms.CheckBox WordWrap;
		private System.Windows.Forms.NumericUpDown numericUpDown1;
		private System.Windows.Forms.ComboBox comboBox1;
		private System.Drawing.FontStyle fontstyle = FontStyle.Bold;
		private string fontname = "Sans Serif";
		private float fontsize = 10;
		private System.Windows.Forms.CheckBox checkBox1;
		private System.Windows.Forms.Control c;
		private System.Windows.Forms.Label label1;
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
			comboBox1.Text   = fontname;
			c = ctr;
			dateiname = dn;
			int lg = 0;
			string inhalt = "";
			if (!dateiname.Equals(""))
			{
				try
				{
					StreamReader textfile = new StreamReader(dn);
					char[] line = null;
					lg = 0;
					// Reads in 10000-char chunks and stops once more than 64002 chars are counted,
					// so a large file is never read whole; at most one chunk past the limit is
					// read before the size check below rejects it.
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
				// Checked after the try block, so a read error still falls through here with
				// whatever lg reached; a new, empty file name skips this whole block.
				if (lg>64000) 
				{
					MessageBox.Show("Die Datei \r\n" + dateiname + "\r\n ist zu groß für NCF 1.1, bitte am Desktop bearbeiten!\r\nGröße der Datei ist > 64 kB!");
					// The calling control was hidden while the editor is open; every path that
					// closes the editor shows it again before Dispose.
					c.Visible=true;
					Dispose();
					return;
				}
				textBox1.Text = inhalt;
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
			this.textBox1 = new System.Windows.Forms.TextBox();
			this.dateiLabel = new System.Windows.Forms.Label();
			this.cancelButton = new System.Windows.Forms.Button();
			this.saveButton = new System.Windows.Forms.Button();
			this.inputPanel1 = new Microsoft.WindowsCE.Forms.InputPanel();
			this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
			this.button1 = new System.Windows.Forms.Button();
			this.button2 = new System.Windows.Forms.Button();
			this.WordWrap = new System.Windows.Forms.CheckBox();
			this.numericUpDown1 = new System.Windows.Forms.NumericUpDown();
			this.comboBox1 = new System.Windows.Forms.ComboBox();
			this.checkBox1 = new System.Windows.Forms.CheckBox();
			this.label1 = new System.Windows.Forms.Label();
			this.separatorButton = new System.Windows.Forms.Button();
			this.zeilenSeparatorButton = new System.Windows.Forms.Button();
			this.allCheckBox = new System.Windows.Forms.CheckBox();
			// 
			// textBox1
			// 
			this.textBox1.AcceptsTab = true;
			this.textBox1.Font = new System.Drawing.Font("MS Reference Sans Serif", 9.75F, System.Drawing.FontStyle.Bold);
			this.textBox1.MaxLength = 10000000;
			this.textBox1.Multiline = true;
			this.textBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both;
			this.textBox1.Size = new System.Drawing.Size(240, 200);
			this.textBox1.Text = "";
			this.textBox1.WordWrap = false;
			this.textBox1.GotFocus += new System.EventHandler(this.textBox1_GotFocus);
			this.textBox1.TextChanged += new System.EventHandler(this.textBox1_TextChanged);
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
			// button1
			// 
			this.button1.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Bold);
			this.button1.Location = new System.Drawing.Point(120, 264);
			this.button1.Size = new System.Drawing.Size(120, 24);
			this.button1.Text = "SAVE AS";
			this.button1.Click += new System.EventHandler(this.button1_Click);
			// 
			// button2
			// 
			this.button2.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Bold);
			this.button2.Location = new System.Drawing.Point(0, 240);
			this.button2.Size = new System.Drawing.Size(120, 24);
			this.button2.Text = "INPUT";
			this.button2.Click += new System.EventHandler(this.button2_Click);
			// 
			// WordWrap
			// 
			this.WordWrap.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
			this.WordWrap.Location = new System.Drawing.Point(200, 200);
			this.WordWrap.Size = new System.Drawing.Size(48, 16);
			this.WordWrap.Text = "WW";
			this.WordWrap.CheckStateChanged += new System.EventHandler(this.WordWrap_CheckStateChanged);
			// 
			// numericUpDown1
			// 
			this.numericUpDown1.Location = new System.Drawing.Point(80, 296);
			this.numericUpDown1.Maximum = new System.Decimal(new int[] {
																		   20,
																		   0,
																		   0,
																		   0});
			this.numericUpDown1.Minimum = new System.Decimal(new int[] {
																		   8,
																		   0,
																		   0,
																		   0});
			this.numericUpDown1.Size = new System.Drawing.Size(48, 20);
			this.numericUpDown1.Value = new System.Decimal(new int[] {
																		 10,
																		 0,
																		 0,
																		 0});
			this.numericUpDown1.ValueChanged += new System.EventHandler(this.numericUpDown1_ValueChanged);
			// 
			// comboBox1
			// 
			this.comboBox1.Font = new System.Drawing.Font("Trebuchet MS", 8.25F, System.Drawing.FontStyle.Regular);
			this.comboBox1.Items.Add("Courier New");
			this.comboBox1.Items.Add("Sans Serif");
			this.comboBox1.Location = new System.Drawing.Point(0, 296);
			this.comboBox1.Size = new System.Drawing.Size(80, 24);
			this.comboBox1.SelectedIndexChanged += new System.EventHandler(this.comboBox1_SelectedIndexChanged);
			// 
			// checkBox1
			// 
			this.checkBox1.Checked = true;
			this.checkBox1.CheckState = System.Windows.Forms.CheckState.Checked;
			this.checkBox1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold);
			this.checkBox1.Location = new System.Drawing.Point(168, 200);
			this.checkBox1.Size = new System.Drawing.Size(32, 16);
			this.checkBox1.Text = "F";
			this.checkBox1.CheckStateChanged += new System.EventHandler(this.checkBox1_CheckStateChanged);
			// 
			// label1
			// 
			this.label1.Location = new System.Drawing.Point(0, 200);
			this.label1.Size = new System.Drawing.Size(168, 16);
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
			this.Controls.Add(this.label1);
			this.Controls.Add(this.checkBox1);
			this.Controls.Add(this.comboBox1);
			this.Controls.Add(this.numericUpDown1);
			this.Controls.Add(this.WordWrap);
			this.Controls.Add(this.button2);
			this.Controls.Add(this.button1);
			this.Controls.Add(this.saveButton);
			this.Controls.Add(this.cancelButton);
			this.Controls.Add(this.dateiLabel);
			this.Controls.Add(this.textBox1);
			this.Text = "Editor";
			this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
			this.Load += new System.EventHandler(this.Editor_Load);
		}
		#endregion

		private void textBox1_TextChanged(object sender, System.EventArgs e)
		{
			// The constructor counts loading the file as the first change, so only a count above 1
			// marks the text as edited with "* ".
			veraenderung++;
			label1.ForeColor = Color.Black;
			label1.Text = textBox1.Text.Length + "/64000, noch " + (64000 - textBox1.Text.Length) + " Zeichen";
			if (veraenderung>1) 
				label1.Text = "* "+label1.Text;
			// Red from 63001 chars on as a warning; above 64000 a message box appears on every
			// further change, but the text is not cut.
			if (textBox1.Text.Length>63000) 
				label1.ForeColor = Color.Red;
			if (textBox1.Text.Length>64000) 
			{
				label1.ForeColor = Color.Red;
				MessageBox.Show("Datei ist zu groß zum Weiterbearbeiten! Maximal 64000 Zeichen!");
			} 
		}

		private void cancelButton_Click(object sender, System.EventArgs e)
		{
			c.Visible=true;
			this.Dispose();
		}

		private void saveButton_Click(object sender, System.EventArgs e)
		{
			// With no file name a save dialog is shown first; if it is cancelled dateiname stays
			// empty and nothing is written or closed.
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
					StreamWriter datei = new StreamWriter(dateiname);
					datei.Write(textBox1.Text);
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
				c.Visible=true;
				this.Dispose();
				
			}
		}
		private void inputPanel1_EnabledChanged(object sender, System.EventArgs e)
		{
		
		}

		private void button1_Click(object sender, System.EventArgs e)
		{
			// Writes only to a name different from the current one; choosing the same name or
			// cancelling leaves the editor open with nothing saved.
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
					datei.Write(textBox1.Text);
					datei.Flush();
					datei.Close();
				}
				catch (Exception ex)
				{
					Cursor.Current = Cursors.Default;
					MessageBox.Show("Fehler beim Speichern der Datei\r\n" + ex.Message);
					return;
				}
				Cursor.Current = Cursors.WaitCursor;
				Cursor.Current = Cursors.Default;
				c.Visible=true;
				this.Dispose();
				
			}
		}

		private void textBox1_GotFocus(object sender, System.EventArgs e)
		{
			this.inputPanel1.Enabled = true;
		}

		private void button2_Click(object sender, System.EventArgs e)
		{
			this.inputPanel1.Enabled = true;	
		}

		private void WordWrap_CheckStateChanged(object sender, System.EventArgs e)
		{
			if (WordWrap.Checked)
				textBox1.WordWrap = true;
			else
				textBox1.WordWrap = false;
		}

		private void numericUpDown1_ValueChanged(object sender, System.EventArgs e)
		{
			fontsize = (float)numericUpDown1.Value;
			textBox1.Font = new Font(fontname,fontsize,fontstyle);
		}

		private void checkBox1_CheckStateChanged(object sender, System.EventArgs e)
		{
			if (checkBox1.Checked)
				fontstyle = FontStyle.Bold;
			else
				fontstyle = FontStyle.Regular;
			textBox1.Font = new Font(fontname,fontsize,fontstyle);
		}

		private void comboBox1_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			fontname = comboBox1.Text;
			textBox1.Font = new Font(fontname,fontsize,fontstyle);
		}

		private void dateiLabel_ParentChanged(object sender, System.EventArgs e)
		{
		
		}

		private void Editor_Load(object sender, System.EventArgs e)
		{
		
		}

		private void separatorButton_Click(object sender, System.EventArgs e)
		{
			if (allCheckBox.Checked)
			{
				DialogResult d = MessageBox.Show("Achtung, ALL-Modus aktiviert, d.h. alle Zeichenfolgen, die ihrer Auswahl entsprechen, werden durch " + separator 
					+ " ersetzt.\r\nWollen Sie das?", "ACHTUNG!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);
				if (d.Equals(DialogResult.Yes)) 
				{
					string auswahl = "";
					textBox1.Focus();
					if (textBox1.SelectionLength>0) 
					{
						auswahl = textBox1.Text.Substring(textBox1.SelectionStart,textBox1.SelectionLength);
					}
					string satz = textBox1.Text;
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
					ausgabe += satz.Substring(tmp);
					textBox1.Text = ausgabe;
				}
			}
			else 
			{
				textBox1.Focus();
				// Inserts the separator at the caret and puts the caret right after it.
				int auswahl = textBox1.SelectionStart;
				string anfang = textBox1.Text.Substring(0,auswahl);
				string ende = textBox1.Text.Substring(auswahl);
				textBox1.Text = anfang + separator + ende;
				textBox1.SelectionStart = auswahl+separator.Length;
			}
		}

		private void zeilenSeparatorButton_Click(object sender, System.EventArgs e)
		{
			if (allCheckBox.Checked)
			{
				DialogResult d = MessageBox.Show("Achtung, ALL-Modus aktiviert, d.h. alle Zeichenfolgen, die ihrer Auswahl entsprechen, werden durch " + zeilenSeparator 
					+ " ersetzt.\r\nWollen Sie das?", "ACHTUNG!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);
				if (d.Equals(DialogResult.Yes)) 
				{
					string auswahl = "";
					textBox1.Focus();
					if (textBox1.SelectionLength>0) 
					{
						auswahl = textBox1.Text.Substring(textBox1.SelectionStart,textBox1.SelectionLength);
					}

					string satz = textBox1.Text;
					string ausgabe = "";
					int tmp = 0;
					// Same replace-all walk as in separatorButton_Click, using the line separator.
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
					textBox1.Text = ausgabe;
				}
			}
			else 
			{
				textBox1.Focus();
				int auswahl = textBox1.SelectionStart;
				string anfang = textBox1.Text.Substring(0,auswahl);
				string ende = textBox1.Text.Substring(auswahl);
				textBox1.Text = anfang + zeilenSeparator + ende;
				textBox1.SelectionStart = auswahl+zeilenSeparator.Length;
			}
		}
	}
}
