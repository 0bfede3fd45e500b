namespace VokabelTrainer
{
    partial class StartForm
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(StartForm));
            this.startViewStartButton = new System.Windows.Forms.Button();
            this.startViewLanguageListBox = new System.Windows.Forms.ListBox();
            this.startViewAddLanguageButton = new System.Windows.Forms.Button();
            this.startViewPanel = new System.Windows.Forms.Panel();
            this.startViewLabel11 = new System.Windows.Forms.Label();
            this.startViewLabel10 = new System.Windows.Forms.Label();
            this.startViewDeleteYesButton = new System.Windows.Forms.Button();
            this.startViewDeleteNoButton = new System.Windows.Forms.Button();
            this.startViewBackupButton = new System.Windows.Forms.Button();
            this.startViewComboBox1 = new System.Windows.Forms.ComboBox();
            this.startViewLabel9 = new System.Windows.Forms.Label();
            this.startViewLabel8 = new System.Windows.Forms.Label();
            this.startViewLabel7 = new System.Windows.Forms.Label();
            this.startViewSaveOriginLangButton = new System.Windows.Forms.Button();
            this.startViewLabel6 = new System.Windows.Forms.Label();
            this.startViewLabel5 = new System.Windows.Forms.Label();
            this.startViewLabel4 = new System.Windows.Forms.Label();
            this.startViewTextbox3 = new System.Windows.Forms.TextBox();
            this.startViewTextbox2 = new System.Windows.Forms.TextBox();
            this.startViewChangeOriginLangButton = new System.Windows.Forms.Button();
            this.startViewLabel3 = new System.Windows.Forms.Label();
            this.startViewWordCountTextbox = new System.Windows.Forms.TextBox();
            this.startViewLabel2 = new System.Windows.Forms.Label();
            this.startViewDeleteLanguageButton = new System.Windows.Forms.Button();
            this.startViewLabel1 = new System.Windows.Forms.Label();
            this.startViewNewWordsButton = new System.Windows.Forms.Button();
            this.addLangViewPanel = new System.Windows.Forms.Panel();
            this.addLangViewTextbox2 = new System.Windows.Forms.TextBox();
            this.addLangViewLabel3 = new System.Windows.Forms.Label();
            this.addLangViewLabel2 = new System.Windows.Forms.Label();
            this.addLangViewTextbox1 = new System.Windows.Forms.TextBox();
            this.addLangViewCancelButton = new System.Windows.Forms.Button();
            this.addLangViewSubmitButton = new System.Windows.Forms.Button();
            this.addLangViewLabel1 = new System.Windows.Forms.Label();
            this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.startViewPanel.SuspendLayout();
            this.addLangViewPanel.SuspendLayout();
            this.SuspendLayout();
            // 
            // startViewStartButton
            // 
            this.startViewStartButton.ForeColor = System.Drawing.Color.Black;
            this.startViewStartButton.Location = new System.Drawing.Point(386, 88);
            this.startViewStartButton.Name = "startViewStartButton";
            this.startViewStartButton.Size = new System.Drawing.Size(291, 59);
            this.startViewStartButton.TabIndex = 0;
            this.startViewStartButton.Text = "Vokabelabfrage Starten";
            this.startViewStartButton.UseVisualStyleBackColor = true;
            this.startViewStartButton.Click += new System.EventHandler(this.StartSessionButton_Click);
            // 
            // startViewLanguageListBox
            // 
            this.startViewLanguageListBox.FormattingEnabled = true;
            this.startViewLanguageListBox.Location = new System.Drawing.Point(12, 62);
            this.startViewLanguageListBox.Name = "startViewLanguageListBox";
            this.startViewLanguageListBox.Size = new System.Drawing.Size(274, 212);
            this.startViewLanguageListBox.TabIndex = 1;
            this.startViewLanguageListBox.SelectedIndexChanged += new System.EventHandler(this.StartViewLanguageListBox_SelectedIndexChanged);
            // 
            // startViewAddLanguageButton
            // 
            this.startViewAddLanguageButton.ForeColor = System.Drawing.Color.Black;
            this.startViewAddLanguageButton.Location = new System.Drawing.Point(12, 282);
            this.startViewAddLanguageButton.Name = "startViewAddLanguageButton";
            this.startViewAddLanguageButton.Size = new System.Drawing.Size(130, 23);
            this.startViewAddLanguageButton.TabIndex = 2;
            this.startViewAddLanguageButton.Text = "Neue Sprache hinzufügen";
            this.startViewAddLanguageButton.UseVisualStyleBackColor = true;
            this.startViewAddLanguageButton.Click += new System.EventHandler(this.StartViewAddLanguageButton_Click);
            // 
            // startViewPanel
            // 
            this.startViewPanel.Controls.Add(this.startViewLabel11);
            this.startViewPanel.Controls.Add(this.startViewLabel10);
            this.startViewPanel.Controls.Add(this.startViewDeleteYesButton);
            this.startViewPanel.Controls.Add(this.startViewDeleteNoButton);
            this.startViewPanel.Controls.Add(this.startViewBackupButton);
            this.startViewPanel.Controls.Add(this.startViewComboBox1);
            this.startViewPanel.Controls.Add(this.startViewLabel9);
            this.startViewPanel.Controls.Add(this.startViewLabel8);
            this.startViewPanel.Controls.Add(this.startViewLabel7);
            this.startViewPanel.Controls.Add(this.startViewSaveOriginLangButton);
            this.startViewPanel.Controls.Add(this.startViewLabel6);
            this.startViewPanel.Controls.Add(this.startViewLabel5);
            this.startViewPanel.Controls.Add(this.startViewLabel4);
            this.startViewPanel.Controls.Add(this.startViewTextbox3);
            this.startViewPanel.Controls.Add(this.startViewTextbox2);
            this.startViewPanel.Controls.Add(this.startViewChangeOriginLangButton);
            this.startViewPanel.Controls.Add(this.startViewLabel3);
            this.startViewPanel.Controls.Add(this.startViewWordCountTextbox);
            this.startViewPanel.Controls.Add(this.startViewLabel2);
            this.startViewPanel.Controls.Add(this.startViewDeleteLanguageButton);
            this.startViewPanel.Controls.Add(this.startViewLabel1);
            this.startViewPanel.Controls.Add(this.startViewNewWordsButton);
            this.startViewPanel.Controls.Add(this.startViewLanguageListBox);
            this.startViewPanel.Controls.Add(this.startViewAddLanguageButton);
            this.startViewPanel.Controls.Add(this.startViewStartButton);
            this.startViewPanel.Location = new System.Drawing.Point(0, 0);
            this.startViewPanel.Name = "startViewPanel";
            this.startViewPanel.Size = new System.Drawing.Size(785, 460);
            this.startViewPanel.TabIndex = 3;
            // 
            // startViewLabel11
            // 
            this.startViewLabel11.AutoSize = true;
            this.startViewLabel11.Location = new System.Drawing.Point(143, 431);
            this.startViewLabel11.Name = "startViewLabel11";
            this.startViewLabel11.Size = new System.Drawing.Size(226, 13);
            this.startViewLabel11.TabIndex = 24;
            this.startViewLabel11.Text = "(Denk daran regelmäßig Backups zu machen!)";
            // 
            // startViewLabel10
            // 
            this.startViewLabel10.AutoSize = true;
            this.startViewLabel10.Location = new System.Drawing.Point(52, 315);
            this.startViewLabel10.Name = "startViewLabel10";
            this.startViewLabel10.Size = new System.Drawing.Size(90, 13);
            this.startViewLabel10.TabIndex = 23;
            this.startViewLabel10.Text = "Bist du dir sicher?";
            this.startViewLabel10.Visible = false;
            // 
            // startViewDeleteYesButton
            // 
            this.startViewDeleteYesButton.ForeColor = System.Drawing.Color.Black;
            this.startViewDeleteYesButton.Location = new System.Drawing.Point(156, 310);
            this.startViewDeleteYesButton.Name = "startViewDeleteYesButton";
            this.startViewDeleteYesButton.Size = new System.Drawing.Size(60, 23);
            this.startViewDeleteYesButton.TabIndex = 22;
            this.startViewDeleteYesButton.Text = "Ja";
            this.startViewDeleteYesButton.UseVisualStyleBackColor = true;
            this.startViewDeleteYesButton.Visible = false;
            this.startViewDeleteYesButton.Click += new System.EventHandler(this.StartViewDeleteYesButton_Click);
            // 
            // startViewDeleteNoButton
            // 
            this.startViewDeleteNoButton.ForeColor = System.Drawing.Color.Black;
            this.startViewDeleteNoButton.Location = new System.Drawing.Point(226, 310);
            this.startViewDeleteNoButton.Name = "startViewDeleteNoButton";
            this.startViewDeleteNoButton.Size = new System.Drawing.Size(60, 23);
            this.startViewDeleteNoButton.TabIndex = 21;
            this.startViewDeleteNoButton.Text = "Nein";
            this.startViewDeleteNoButton.UseVisualStyleBackColor = true;
            this.startViewDeleteNoButton.Visible = false;
            this.startViewDeleteNoButton.Click += new System.EventHandler(this.StartViewDeleteNoButton_Click);
            // 
            // startViewBackupButton
            // 
            this.startViewBackupButton.ForeColor = System.Drawing.Color.Black;
            this.startViewBackupButton.Location = new System.Drawing.Point(12, 426);
            this.startViewBackupButton.Name = "startViewBackupButton";
            this.startViewBackupButton.Size = new System.Drawing.Size(125, 23);
            this.startViewBackupButton.TabIndex = 20;
            this.startViewBackupButton.Text = "Backup erstellen";
            this.startViewBackupButton.UseVisualStyleBackColor = true;
            this.startViewBackupButton.Click += new System.EventHandler(this.StartViewBackupButton_Click);
            // 
            // startViewComboBox1
            // 
            this.startViewComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.startViewComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            this.startViewComboBox1.FormattingEnabled = true;
            this.startViewComboBox1.Location = new System.Drawing.Point(386, 214);
            this.startViewComboBox1.Name = "startViewComboBox1";
            this.startViewComboBox1.Size = new System.Drawing.Size(150, 21);
            this.startViewComboBox1.TabIndex = 19;
            // 
            // startViewLabel9
            // 
            this.startViewLabel9.AutoSize = true;
            this.startViewLabel9.ForeColor = System.Drawing.Color.White;
            this.startViewLabel9.Location = new System.Drawing.Point(391, 196);
            this.startViewLabel9.Name = "startViewLabel9";
            this.startViewLabel9.Size = new System.Drawing.Size(93, 13);
            this.startViewLabel9.TabIndex = 18;
            this.startViewLabel9.Text = "Abfrage Richtung:";
            // 
            // startViewLabel8
            // 
            this.startViewLabel8.AutoSize = true;
            this.startViewLabel8.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startViewLabel8.ForeColor = System.Drawing.Color.White;
            this.startViewLabel8.Location = new System.Drawing.Point(383, 69);
            this.startViewLabel8.Name = "startViewLabel8";
            this.startViewLabel8.Size = new System.Drawing.Size(248, 16);
            this.startViewLabel8.TabIndex = 17;
            this.startViewLabel8.Text = "Es stehen x Vokabeln zur Abfrage bereit!";
            this.startViewLabel8.Visible = false;
            // 
            // startViewLabel7
            // 
            this.startViewLabel7.AutoSize = true;
            this.startViewLabel7.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startViewLabel7.ForeColor = System.Drawing.Color.Red;
            this.startViewLabel7.Location = new System.Drawing.Point(350, 309);
            this.startViewLabel7.Name = "startViewLabel7";
            this.startViewLabel7.Size = new System.Drawing.Size(422, 24);
            this.startViewLabel7.TabIndex = 16;
            this.startViewLabel7.Text = "Du musst zuerst deine eigene Sprache festlegen:";
            this.startViewLabel7.Visible = false;
            // 
            // startViewSaveOriginLangButton
            // 
            this.startViewSaveOriginLangButton.ForeColor = System.Drawing.Color.Black;
            this.startViewSaveOriginLangButton.Location = new System.Drawing.Point(648, 412);
            this.startViewSaveOriginLangButton.Name = "startViewSaveOriginLangButton";
            this.startViewSaveOriginLangButton.Size = new System.Drawing.Size(100, 23);
            this.startViewSaveOriginLangButton.TabIndex = 15;
            this.startViewSaveOriginLangButton.Text = "Speichern";
            this.startViewSaveOriginLangButton.UseVisualStyleBackColor = true;
            this.startViewSaveOriginLangButton.Visible = false;
            this.startViewSaveOriginLangButton.Click += new System.EventHandler(this.StartViewSaveOriginLangButton_Click);
            // 
            // startViewLabel6
            // 
            this.startViewLabel6.AutoSize = true;
            this.startViewLabel6.ForeColor = System.Drawing.Color.White;
            this.startViewLabel6.Location = new System.Drawing.Point(598, 389);
            this.startViewLabel6.Name = "startViewLabel6";
            this.startViewLabel6.Size = new System.Drawing.Size(44, 13);
            this.startViewLabel6.TabIndex = 14;
            this.startViewLabel6.Text = "Gekürzt";
            this.startViewLabel6.Visible = false;
            // 
            // startViewLabel5
            // 
            this.startViewLabel5.AutoSize = true;
            this.startViewLabel5.ForeColor = System.Drawing.Color.White;
            this.startViewLabel5.Location = new System.Drawing.Point(559, 363);
            this.startViewLabel5.Name = "startViewLabel5";
            this.startViewLabel5.Size = new System.Drawing.Size(83, 13);
            this.startViewLabel5.TabIndex = 13;
            this.startViewLabel5.Text = "Ausgeschrieben";
            this.startViewLabel5.Visible = false;
            // 
            // startViewLabel4
            // 
            this.startViewLabel4.AutoSize = true;
            this.startViewLabel4.ForeColor = System.Drawing.Color.White;
            this.startViewLabel4.Location = new System.Drawing.Point(645, 344);
            this.startViewLabel4.Name = "startViewLabel4";
            this.startViewLabel4.Size = new System.Drawing.Size(81, 13);
            this.startViewLabel4.TabIndex = 12;
            this.startViewLabel4.Text = "Deine Sprache:";
            // 
            // startViewTextbox3
            // 
            this.startViewTextbox3.Enabled = false;
            this.startViewTextbox3.Location = new System.Drawing.Point(648, 386);
            this.startViewTextbox3.Name = "startViewTextbox3";
            this.startViewTextbox3.Size = new System.Drawing.Size(100, 20);
            this.startViewTextbox3.TabIndex = 11;
            // 
            // startViewTextbox2
            // 
            this.startViewTextbox2.Enabled = false;
            this.startViewTextbox2.Location = new System.Drawing.Point(648, 360);
            this.startViewTextbox2.Name = "startViewTextbox2";
            this.startViewTextbox2.Size = new System.Drawing.Size(100, 20);
            this.startViewTextbox2.TabIndex = 10;
            // 
            // startViewChangeOriginLangButton
            // 
            this.startViewChangeOriginLangButton.ForeColor = System.Drawing.Color.Black;
            this.startViewChangeOriginLangButton.Location = new System.Drawing.Point(648, 412);
            this.startViewChangeOriginLangButton.Name = "startViewChangeOriginLangButton";
            this.startViewChangeOriginLangButton.Size = new System.Drawing.Size(100, 23);
            this.startViewChangeOriginLangButton.TabIndex = 9;
            this.startViewChangeOriginLangButton.Text = "Ändern";
            this.startViewChangeOriginLangButton.UseVisualStyleBackColor = true;
            this.startViewChangeOriginLangButton.Click += new System.EventHandler(this.StartViewChangeOriginLangButton_Click);
            // 
            // startViewLabel3
            // 
            this.startViewLabel3.AutoSize = true;
            this.startViewLabel3.ForeColor = System.Drawing.Color.White;
            this.startViewLabel3.Location = new System.Drawing.Point(16, 360);
            this.startViewLabel3.Name = "startViewLabel3";
            this.startViewLabel3.Size = new System.Drawing.Size(121, 13);
            this.startViewLabel3.TabIndex = 8;
            this.startViewLabel3.Text = "Gespeicherte Vokabeln:";
            this.startViewLabel3.Visible = false;
            // 
            // startViewWordCountTextbox
            // 
            this.startViewWordCountTextbox.Enabled = false;
            this.startViewWordCountTextbox.Location = new System.Drawing.Point(19, 376);
            this.startViewWordCountTextbox.Name = "startViewWordCountTextbox";
            this.startViewWordCountTextbox.Size = new System.Drawing.Size(64, 20);
            this.startViewWordCountTextbox.TabIndex = 7;
            // 
            // startViewLabel2
            // 
            this.startViewLabel2.AutoSize = true;
            this.startViewLabel2.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startViewLabel2.ForeColor = System.Drawing.Color.White;
            this.startViewLabel2.Location = new System.Drawing.Point(15, 329);
            this.startViewLabel2.Name = "startViewLabel2";
            this.startViewLabel2.Size = new System.Drawing.Size(175, 20);
            this.startViewLabel2.TabIndex = 6;
            this.startViewLabel2.Text = "(Ausgewählte Sprache)";
            this.startViewLabel2.Visible = false;
            // 
            // startViewDeleteLanguageButton
            // 
            this.startViewDeleteLanguageButton.ForeColor = System.Drawing.Color.Black;
            this.startViewDeleteLanguageButton.Location = new System.Drawing.Point(156, 282);
            this.startViewDeleteLanguageButton.Name = "startViewDeleteLanguageButton";
            this.startViewDeleteLanguageButton.Size = new System.Drawing.Size(130, 23);
            this.startViewDeleteLanguageButton.TabIndex = 5;
            this.startViewDeleteLanguageButton.Text = "Sprache löschen";
            this.startViewDeleteLanguageButton.UseVisualStyleBackColor = true;
            this.startViewDeleteLanguageButton.Click += new System.EventHandler(this.StartViewDeleteLanguageButton_Click);
            // 
            // startViewLabel1
            // 
            this.startViewLabel1.AutoSize = true;
            this.startViewLabel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.startViewLabel1.ForeColor = System.Drawing.Color.White;
            this.startViewLabel1.Location = new System.Drawing.Point(8, 35);
            this.startViewLabel1.Name = "startViewLabel1";
            this.startViewLabel1.Size = new System.Drawing.Size(278, 24);
            this.startViewLabel1.TabIndex = 4;
            this.startViewLabel1.Text = "Deine gespeicherten Sprachen:";
            // 
            // startViewNewWordsButton
            // 
            this.startViewNewWordsButton.ForeColor = System.Drawing.Color.Black;
            this.startViewNewWordsButton.Location = new System.Drawing.Point(386, 153);
            this.startViewNewWordsButton.Name = "startViewNewWordsButton";
            this.startViewNewWordsButton.Size = new System.Drawing.Size(291, 34);
            this.startViewNewWordsButton.TabIndex = 3;
            this.startViewNewWordsButton.Text = "Neue Vokabeln eingeben";
            this.startViewNewWordsButton.UseVisualStyleBackColor = true;
            this.startViewNewWordsButton.Click += new System.EventHandler(this.StartViewNewWordsButton_Click);
            // 
            // addLangViewPanel
            // 
            this.addLangViewPanel.Controls.Add(this.addLangViewTextbox2);
            this.addLangViewPanel.Controls.Add(this.addLangViewLabel3);
            this.addLangViewPanel.Controls.Add(this.addLangViewLabel2);
            this.addLangViewPanel.Controls.Add(this.addLangViewTextbox1);
            this.addLangViewPanel.Controls.Add(this.addLangViewCancelButton);
            this.addLangViewPanel.Controls.Add(this.addLangViewSubmitButton);
            this.addLangViewPanel.Controls.Add(this.addLangViewLabel1);
            this.addLangViewPanel.Location = new System.Drawing.Point(0, 0);
            this.addLangViewPanel.Name = "addLangViewPanel";
            this.addLangViewPanel.Size = new System.Drawing.Size(785, 460);
            this.addLangViewPanel.TabIndex = 4;
            // 
            // addLangViewTextbox2
            // 
            this.addLangViewTextbox2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addLangViewTextbox2.Location = new System.Drawing.Point(259, 212);
            this.addLangViewTextbox2.Name = "addLangViewTextbox2";
            this.addLangViewTextbox2.Size = new System.Drawing.Size(76, 22);
            this.addLangViewTextbox2.TabIndex = 6;
            // 
            // addLangViewLabel3
            // 
            this.addLangViewLabel3.AutoSize = true;
            this.addLangViewLabel3.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addLangViewLabel3.ForeColor = System.Drawing.Color.White;
            this.addLangViewLabel3.Location = new System.Drawing.Point(255, 189);
            this.addLangViewLabel3.Name = "addLangViewLabel3";
            this.addLangViewLabel3.Size = new System.Drawing.Size(130, 20);
            this.addLangViewLabel3.TabIndex = 5;
            this.addLangViewLabel3.Text = "Sprache - Kürzel:";
            // 
            // addLangViewLabel2
            // 
            this.addLangViewLabel2.AutoSize = true;
            this.addLangViewLabel2.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addLangViewLabel2.ForeColor = System.Drawing.Color.White;
            this.addLangViewLabel2.Location = new System.Drawing.Point(255, 131);
            this.addLangViewLabel2.Name = "addLangViewLabel2";
            this.addLangViewLabel2.Size = new System.Drawing.Size(201, 20);
            this.addLangViewLabel2.TabIndex = 4;
            this.addLangViewLabel2.Text = "Sprache - Ausgeschrieben:";
            // 
            // addLangViewTextbox1
            // 
            this.addLangViewTextbox1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addLangViewTextbox1.Location = new System.Drawing.Point(259, 154);
            this.addLangViewTextbox1.Name = "addLangViewTextbox1";
            this.addLangViewTextbox1.Size = new System.Drawing.Size(277, 22);
            this.addLangViewTextbox1.TabIndex = 3;
            // 
            // addLangViewCancelButton
            // 
            this.addLangViewCancelButton.ForeColor = System.Drawing.Color.Black;
            this.addLangViewCancelButton.Location = new System.Drawing.Point(426, 414);
            this.addLangViewCancelButton.Name = "addLangViewCancelButton";
            this.addLangViewCancelButton.Size = new System.Drawing.Size(170, 35);
            this.addLangViewCancelButton.TabIndex = 2;
            this.addLangViewCancelButton.Text = "Abbrechen";
            this.addLangViewCancelButton.UseVisualStyleBackColor = true;
            this.addLangViewCancelButton.Click += new System.EventHandler(this.AddLangViewCancelButton_Click);
            // 
            // addLangViewSubmitButton
            // 
            this.addLangViewSubmitButton.ForeColor = System.Drawing.Color.Black;
            this.addLangViewSubmitButton.Location = new System.Drawing.Point(602, 414);
            this.addLangViewSubmitButton.Name = "addLangViewSubmitButton";
            this.addLangViewSubmitButton.Size = new System.Drawing.Size(170, 35);
            this.addLangViewSubmitButton.TabIndex = 1;
            this.addLangViewSubmitButton.Text = "Speichern";
            this.addLangViewSubmitButton.UseVisualStyleBackColor = true;
            this.addLangViewSubmitButton.Click += new System.EventHandler(this.AddLangViewSubmitButton_Click);
            // 
            // addLangViewLabel1
            // 
            this.addLangViewLabel1.AutoSize = true;
            this.addLangViewLabel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addLangViewLabel1.ForeColor = System.Drawing.Color.White;
            this.addLangViewLabel1.Location = new System.Drawing.Point(12, 9);
            this.addLangViewLabel1.Name = "addLangViewLabel1";
            this.addLangViewLabel1.Size = new System.Drawing.Size(198, 20);
            this.addLangViewLabel1.TabIndex = 0;
            this.addLangViewLabel1.Text = "Neue Sprache hinzufügen:";
            // 
            // saveFileDialog1
            // 
            this.saveFileDialog1.DefaultExt = "db";
            // 
            // StartForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(21)))), ((int)(((byte)(21)))), ((int)(((byte)(39)))));
            this.ClientSize = new System.Drawing.Size(784, 461);
            this.Controls.Add(this.startViewPanel);
            this.Controls.Add(this.addLangViewPanel);
            this.ForeColor = System.Drawing.Color.White;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximumSize = new System.Drawing.Size(800, 500);
            this.MinimumSize = new System.Drawing.Size(800, 500);
            this.Name = "StartForm";
            this.Text = "Vokabel Trainer";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.StartForm_FormClosing);
            this.startViewPanel.ResumeLayout(false);
            this.startViewPanel.PerformLayout();
            this.addLangViewPanel.ResumeLayout(false);
            this.addLangViewPanel.PerformLayout();
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.Button startViewStartButton;
        private System.Windows.Forms.ListBox startViewLanguageListBox;
        private System.Windows.Forms.Button startViewAddLanguageButton;
        private System.Windows.Forms.Panel startViewPanel;
        private System.Windows.Forms.Button startViewDeleteLanguageButton;
        private System.Windows.Forms.Label startViewLabel1;
        private System.Windows.Forms.Button startViewNewWordsButton;
        private System.Windows.Forms.Panel addLangViewPanel;
        private System.Windows.Forms.Label addLangViewLabel1;
        private System.Windows.Forms.Label addLangViewLabel2;
        private System.Windows.Forms.TextBox addLangViewTextbox1;
        private System.Windows.Forms.Button addLangViewCancelButton;
        private System.Windows.Forms.Button addLangViewSubmitButton;
        private System.Windows.Forms.TextBox addLangViewTextbox2;
        private System.Windows.Forms.Label addLangViewLabel3;
        private System.Windows.Forms.Label startViewLabel3;
        private System.Windows.Forms.TextBox startViewWordCountTextbox;
        private System.Windows.Forms.Label startViewLabel2;
        private System.Windows.Forms.Button startViewSaveOriginLangButton;
        private System.Windows.Forms.Label startViewLabel6;
        private System.Windows.Forms.Label startViewLabel5;
        private System.Windows.Forms.Label startViewLabel4;
        private System.Windows.Forms.TextBox startViewTextbox3;
        private System.Windows.Forms.TextBox startViewTextbox2;
        private System.Windows.Forms.Button startViewChangeOriginLangButton;
        private System.Windows.Forms.Label startViewLabel7;
        private System.Windows.Forms.Label startViewLabel8;
        private System.Windows.Forms.ComboBox startViewComboBox1;
        private System.Windows.Forms.Label startViewLabel9;
        private System.Windows.Forms.Button startViewBackupButton;
        private System.Windows.Forms.Label startViewLabel10;
        private System.Windows.Forms.Button startViewDeleteYesButton;
        private System.Windows.Forms.Button startViewDeleteNoButton;
        private System.Windows.Forms.SaveFileDialog saveFileDialog1;
        private System.Windows.Forms.Label startViewLabel11;
    }
}
