namespace VokabelTrainer.Forms
{
    partial class AddWordForm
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(AddWordForm));
            this.addWordLabel1 = new System.Windows.Forms.Label();
            this.addWordTextbox2 = new System.Windows.Forms.RichTextBox();
            this.addWordTextbox1 = new System.Windows.Forms.RichTextBox();
            this.newWordSaveButton = new System.Windows.Forms.Button();
            this.addWordLabel3 = new System.Windows.Forms.Label();
            this.addWordLabel2 = new System.Windows.Forms.Label();
            this.addWordBackButton = new System.Windows.Forms.Button();
            this.addWordDeleteButton = new System.Windows.Forms.Button();
            this.addWordSortComboBox = new System.Windows.Forms.ComboBox();
            this.addWordFilterComboBox = new System.Windows.Forms.ComboBox();
            this.addWordLabel7 = new System.Windows.Forms.Label();
            this.addWordLabel8 = new System.Windows.Forms.Label();
            this.addWordListView = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader4 = new System.Windows.Forms.ColumnHeader();
            this.SuspendLayout();
            // 
            // addWordLabel1
            // 
            this.addWordLabel1.AutoSize = true;
            this.addWordLabel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addWordLabel1.Location = new System.Drawing.Point(12, 9);
            this.addWordLabel1.Name = "addWordLabel1";
            this.addWordLabel1.Size = new System.Drawing.Size(170, 24);
            this.addWordLabel1.TabIndex = 7;
            this.addWordLabel1.Text = "Vokabel Eingabe";
            // 
            // addWordTextbox2
            // 
            this.addWordTextbox2.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addWordTextbox2.Location = new System.Drawing.Point(445, 68);
            this.addWordTextbox2.Name = "addWordTextbox2";
            this.addWordTextbox2.Size = new System.Drawing.Size(255, 100);
            this.addWordTextbox2.TabIndex = 2;
            this.addWordTextbox2.Text = "";
            // 
            // addWordTextbox1
            // 
            this.addWordTextbox1.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.addWordTextbox1.Location = new System.Drawing.Point(93, 68);
            this.addWordTextbox1.Name = "addWordTextbox1";
            this.addWordTextbox1.Size = new System.Drawing.Size(255, 100);
            this.addWordTextbox1.TabIndex = 1;
            this.addWordTextbox1.Text = "";
            // 
            // newWordSaveButton
            // 
            this.newWordSaveButton.ForeColor = System.Drawing.Color.Black;
            this.newWordSaveButton.Location = new System.Drawing.Point(557, 174);
            this.newWordSaveButton.Name = "newWordSaveButton";
            this.newWordSaveButton.Size = new System.Drawing.Size(143, 36);
            this.newWordSaveButton.TabIndex = 3;
            this.newWordSaveButton.Text = "Speichern";
            this.newWordSaveButton.UseVisualStyleBackColor = true;
            this.newWordSaveButton.Click += new System.EventHandler(this.NewWordSaveButton_Click);
            // 
            // addWordLabel3
            // 
            this.addWordLabel3.AutoSize = true;
            this.addWordLabel3.Location = new System.Drawing.Point(442, 52);
            this.addWordLabel3.Name = "addWordLabel3";
            this.addWordLabel3.Size = new System.Drawing.Size(89, 13);
            this.addWordLabel3.TabIndex = 10;
            this.addWordLabel3.Text = "(Lade Sprache...)";
            // 
            // addWordLabel2
            // 
            this.addWordLabel2.AutoSize = true;
            this.addWordLabel2.Location = new System.Drawing.Point(90, 52);
            this.addWordLabel2.Name = "addWordLabel2";
            this.addWordLabel2.Size = new System.Drawing.Size(89, 13);
            this.addWordLabel2.TabIndex = 9;
            this.addWordLabel2.Text = "(Lade Sprache...)";
            // 
            // addWordBackButton
            // 
            this.addWordBackButton.ForeColor = System.Drawing.Color.Black;
            this.addWordBackButton.Location = new System.Drawing.Point(12, 415);
            this.addWordBackButton.Name = "addWordBackButton";
            this.addWordBackButton.Size = new System.Drawing.Size(122, 23);
            this.addWordBackButton.TabIndex = 14;
            this.addWordBackButton.Text = "Zurück zur Auswahl";
            this.addWordBackButton.UseVisualStyleBackColor = true;
            this.addWordBackButton.Click += new System.EventHandler(this.AddWordBackButton_Click);
            // 
            // addWordDeleteButton
            // 
            this.addWordDeleteButton.ForeColor = System.Drawing.Color.Black;
            this.addWordDeleteButton.Location = new System.Drawing.Point(565, 415);
            this.addWordDeleteButton.Name = "addWordDeleteButton";
            this.addWordDeleteButton.Size = new System.Drawing.Size(87, 23);
            this.addWordDeleteButton.TabIndex = 17;
            this.addWordDeleteButton.Text = "Löschen";
            this.addWordDeleteButton.UseVisualStyleBackColor = true;
            this.addWordDeleteButton.Click += new System.EventHandler(this.AddWordDeleteButton_Click);
            // 
            // addWordSortComboBox
            // 
            this.addWordSortComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.addWordSortComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.addWordSortComboBox.FormattingEnabled = true;
            this.addWordSortComboBox.Items.AddRange(new object[] {
            "Neuste zuerst",
            "Älteste zuerst",
            "Level absteigend",
            "Level aufsteigend"});
            this.addWordSortComboBox.Location = new System.Drawing.Point(566, 291);
            this.addWordSortComboBox.Name = "addWordSortComboBox";
            this.addWordSortComboBox.Size = new System.Drawing.Size(121, 21);
            this.addWordSortComboBox.TabIndex = 21;
            this.addWordSortComboBox.SelectedIndexChanged += new System.EventHandler(this.AddWordSortComboBox_SelectedIndexChanged);
            // 
            // addWordFilterComboBox
            // 
            this.addWordFilterComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.addWordFilterComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.addWordFilterComboBox.FormattingEnabled = true;
            this.addWordFilterComboBox.Items.AddRange(new object[] {
            "Alle Level",
            "Level 0",
            "Level 1",
            "Level 2",
            "Level 3",
            "Level 4",
            "Level 5"});
            this.addWordFilterComboBox.Location = new System.Drawing.Point(565, 345);
            this.addWordFilterComboBox.Name = "addWordFilterComboBox";
            this.addWordFilterComboBox.Size = new System.Drawing.Size(121, 21);
            this.addWordFilterComboBox.TabIndex = 22;
            this.addWordFilterComboBox.SelectedIndexChanged += new System.EventHandler(this.AddWordFilterComboBox_SelectedIndexChanged);
            // 
            // addWordLabel7
            // 
            this.addWordLabel7.AutoSize = true;
            this.addWordLabel7.Location = new System.Drawing.Point(565, 275);
            this.addWordLabel7.Name = "addWordLabel7";
            this.addWordLabel7.Size = new System.Drawing.Size(55, 13);
            this.addWordLabel7.TabIndex = 23;
            this.addWordLabel7.Text = "Sortierung";
            // 
            // addWordLabel8
            // 
            this.addWordLabel8.AutoSize = true;
            this.addWordLabel8.Location = new System.Drawing.Point(565, 329);
            this.addWordLabel8.Name = "addWordLabel8";
            this.addWordLabel8.Size = new System.Drawing.Size(29, 13);
            this.addWordLabel8.TabIndex = 24;
            this.addWordLabel8.Text = "Filter";
            // 
            // addWordListView
            // 
            this.addWordListView.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2,
            this.columnHeader3,
            this.columnHeader4});
            this.addWordListView.FullRowSelect = true;
            this.addWordListView.GridLines = true;
            this.addWordListView.HideSelection = false;
            this.addWordListView.Location = new System.Drawing.Point(140, 239);
            this.addWordListView.Name = "addWordListView";
            this.addWordListView.Size = new System.Drawing.Size(419, 199);
            this.addWordListView.TabIndex = 26;
            this.addWordListView.UseCompatibleStateImageBehavior = false;
            this.addWordListView.View = System.Windows.Forms.View.Details;
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "Wort";
            this.columnHeader1.Width = 110;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "Übersetzung";
            this.columnHeader2.Width = 110;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "Level";
            // 
            // columnHeader4
            // 
            this.columnHeader4.Text = "Tage bis fällig";
            this.columnHeader4.Width = 90;
            // 
            // AddWordForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(21)))), ((int)(((byte)(21)))), ((int)(((byte)(39)))));
            this.ClientSize = new System.Drawing.Size(800, 450);
            this.Controls.Add(this.addWordListView);
            this.Controls.Add(this.addWordLabel8);
            this.Controls.Add(this.addWordLabel7);
            this.Controls.Add(this.addWordFilterComboBox);
            this.Controls.Add(this.addWordSortComboBox);
            this.Controls.Add(this.addWordDeleteButton);
            this.Controls.Add(this.addWordBackButton);
            this.Controls.Add(this.addWordTextbox2);
            this.Controls.Add(this.addWordTextbox1);
            this.Controls.Add(this.newWordSaveButton);
            this.Controls.Add(this.addWordLabel3);
            this.Controls.Add(this.addWordLabel2);
            this.Controls.Add(this.addWordLabel1);
            this.ForeColor = System.Drawing.Color.White;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "AddWordForm";
            this.Text = "Vokabel Trainer";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.AddWordForm_FormClosing);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Label addWordLabel1;
        private System.Windows.Forms.RichTextBox addWordTextbox2;
        private System.Windows.Forms.RichTextBox addWordTextbox1;
        private System.Windows.Forms.Button newWordSaveButton;
        private System.Windows.Forms.Label addWordLabel3;
        private System.Windows.Forms.Label addWordLabel2;
        private System.Windows.Forms.Button addWordBackButton;
        private System.Windows.Forms.Button addWordDeleteButton;
        private System.Windows.Forms.ComboBox addWordSortComboBox;
        private System.Windows.Forms.ComboBox addWordFilterComboBox;
        private System.Windows.Forms.Label addWordLabel7;
        private System.Windows.Forms.Label addWordLabel8;
        private System.Windows.Forms.ListView addWordListView;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.ColumnHeader columnHeader2;
        private System.Windows.Forms.ColumnHeader columnHeader3;
        private System.Windows.Forms.ColumnHeader columnHeader4;
    }
}
