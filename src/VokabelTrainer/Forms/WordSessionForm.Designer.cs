namespace VokabelTrainer.Forms
{
    partial class WordSessionForm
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(WordSessionForm));
            this.wordSessionLabel2 = new System.Windows.Forms.Label();
            this.wordSessionLabel3 = new System.Windows.Forms.Label();
            this.wordSessionCheckButton = new System.Windows.Forms.Button();
            this.wordSessionNextButton = new System.Windows.Forms.Button();
            this.wordSessionBackButton = new System.Windows.Forms.Button();
            this.wordSessionLabel1 = new System.Windows.Forms.Label();
            this.wordSessionTextbox1 = new System.Windows.Forms.RichTextBox();
            this.wordSessionTextbox2 = new System.Windows.Forms.RichTextBox();
            this.wordSessionSkipButton = new System.Windows.Forms.Button();
            this.wordSessionDoneButton = new System.Windows.Forms.Button();
            this.wordSessionLabel4 = new System.Windows.Forms.Label();
            this.wordSessionLabel5 = new System.Windows.Forms.Label();
            this.lvlPicutreBox1 = new System.Windows.Forms.PictureBox();
            this.lvlPicutreBox2 = new System.Windows.Forms.PictureBox();
            this.lvlPicutreBox3 = new System.Windows.Forms.PictureBox();
            this.lvlPicutreBox4 = new System.Windows.Forms.PictureBox();
            this.lvlPicutreBox5 = new System.Windows.Forms.PictureBox();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox5)).BeginInit();
            this.SuspendLayout();
            // 
            // wordSessionLabel2
            // 
            this.wordSessionLabel2.AutoSize = true;
            this.wordSessionLabel2.Location = new System.Drawing.Point(90, 103);
            this.wordSessionLabel2.Name = "wordSessionLabel2";
            this.wordSessionLabel2.Size = new System.Drawing.Size(89, 13);
            this.wordSessionLabel2.TabIndex = 2;
            this.wordSessionLabel2.Text = "(Lade Sprache...)";
            // 
            // wordSessionLabel3
            // 
            this.wordSessionLabel3.AutoSize = true;
            this.wordSessionLabel3.Location = new System.Drawing.Point(442, 103);
            this.wordSessionLabel3.Name = "wordSessionLabel3";
            this.wordSessionLabel3.Size = new System.Drawing.Size(89, 13);
            this.wordSessionLabel3.TabIndex = 3;
            this.wordSessionLabel3.Text = "(Lade Sprache...)";
            // 
            // wordSessionCheckButton
            // 
            this.wordSessionCheckButton.ForeColor = System.Drawing.Color.Black;
            this.wordSessionCheckButton.Location = new System.Drawing.Point(557, 254);
            this.wordSessionCheckButton.Name = "wordSessionCheckButton";
            this.wordSessionCheckButton.Size = new System.Drawing.Size(143, 36);
            this.wordSessionCheckButton.TabIndex = 1;
            this.wordSessionCheckButton.Text = "Überprüfen";
            this.wordSessionCheckButton.UseVisualStyleBackColor = true;
            this.wordSessionCheckButton.Click += new System.EventHandler(this.WordSessionCheckButton_Click);
            // 
            // wordSessionNextButton
            // 
            this.wordSessionNextButton.ForeColor = System.Drawing.Color.Black;
            this.wordSessionNextButton.Location = new System.Drawing.Point(557, 254);
            this.wordSessionNextButton.Name = "wordSessionNextButton";
            this.wordSessionNextButton.Size = new System.Drawing.Size(143, 36);
            this.wordSessionNextButton.TabIndex = 1;
            this.wordSessionNextButton.Text = "Weiter";
            this.wordSessionNextButton.UseVisualStyleBackColor = true;
            this.wordSessionNextButton.Visible = false;
            this.wordSessionNextButton.Click += new System.EventHandler(this.WordSessionNextButton_Click);
            // 
            // wordSessionBackButton
            // 
            this.wordSessionBackButton.ForeColor = System.Drawing.Color.Black;
            this.wordSessionBackButton.Location = new System.Drawing.Point(15, 415);
            this.wordSessionBackButton.Name = "wordSessionBackButton";
            this.wordSessionBackButton.Size = new System.Drawing.Size(122, 23);
            this.wordSessionBackButton.TabIndex = 5;
            this.wordSessionBackButton.Text = "Zurück zur Auswahl";
            this.wordSessionBackButton.UseVisualStyleBackColor = true;
            this.wordSessionBackButton.Click += new System.EventHandler(this.WordSessionBackButton_Click);
            // 
            // wordSessionLabel1
            // 
            this.wordSessionLabel1.AutoSize = true;
            this.wordSessionLabel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.wordSessionLabel1.Location = new System.Drawing.Point(12, 9);
            this.wordSessionLabel1.Name = "wordSessionLabel1";
            this.wordSessionLabel1.Size = new System.Drawing.Size(165, 24);
            this.wordSessionLabel1.TabIndex = 6;
            this.wordSessionLabel1.Text = "Vokabel Abfrage";
            // 
            // wordSessionTextbox1
            // 
            this.wordSessionTextbox1.Enabled = false;
            this.wordSessionTextbox1.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.wordSessionTextbox1.Location = new System.Drawing.Point(93, 119);
            this.wordSessionTextbox1.Name = "wordSessionTextbox1";
            this.wordSessionTextbox1.Size = new System.Drawing.Size(255, 100);
            this.wordSessionTextbox1.TabIndex = 7;
            this.wordSessionTextbox1.Text = "";
            // 
            // wordSessionTextbox2
            // 
            this.wordSessionTextbox2.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.wordSessionTextbox2.Location = new System.Drawing.Point(445, 119);
            this.wordSessionTextbox2.Name = "wordSessionTextbox2";
            this.wordSessionTextbox2.Size = new System.Drawing.Size(255, 100);
            this.wordSessionTextbox2.TabIndex = 8;
            this.wordSessionTextbox2.Text = "";
            // 
            // wordSessionSkipButton
            // 
            this.wordSessionSkipButton.ForeColor = System.Drawing.Color.Black;
            this.wordSessionSkipButton.Location = new System.Drawing.Point(557, 296);
            this.wordSessionSkipButton.Name = "wordSessionSkipButton";
            this.wordSessionSkipButton.Size = new System.Drawing.Size(143, 22);
            this.wordSessionSkipButton.TabIndex = 2;
            this.wordSessionSkipButton.Text = "Trotzdem richtig";
            this.wordSessionSkipButton.UseVisualStyleBackColor = true;
            this.wordSessionSkipButton.Visible = false;
            this.wordSessionSkipButton.Click += new System.EventHandler(this.WordSessionSkipButton_Click);
            // 
            // wordSessionDoneButton
            // 
            this.wordSessionDoneButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.wordSessionDoneButton.ForeColor = System.Drawing.Color.Black;
            this.wordSessionDoneButton.Location = new System.Drawing.Point(280, 282);
            this.wordSessionDoneButton.Name = "wordSessionDoneButton";
            this.wordSessionDoneButton.Size = new System.Drawing.Size(245, 51);
            this.wordSessionDoneButton.TabIndex = 10;
            this.wordSessionDoneButton.Text = "Zurück zur Auswahl";
            this.wordSessionDoneButton.UseVisualStyleBackColor = true;
            this.wordSessionDoneButton.Click += new System.EventHandler(this.WordSessionBackButton_Click);
            // 
            // wordSessionLabel4
            // 
            this.wordSessionLabel4.AutoSize = true;
            this.wordSessionLabel4.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.wordSessionLabel4.Location = new System.Drawing.Point(281, 254);
            this.wordSessionLabel4.Name = "wordSessionLabel4";
            this.wordSessionLabel4.Size = new System.Drawing.Size(250, 24);
            this.wordSessionLabel4.TabIndex = 11;
            this.wordSessionLabel4.Text = "Du bist fertig mit der Abfrage!";
            // 
            // wordSessionLabel5
            // 
            this.wordSessionLabel5.AutoSize = true;
            this.wordSessionLabel5.Location = new System.Drawing.Point(90, 305);
            this.wordSessionLabel5.Name = "wordSessionLabel5";
            this.wordSessionLabel5.Size = new System.Drawing.Size(81, 13);
            this.wordSessionLabel5.TabIndex = 12;
            this.wordSessionLabel5.Text = "Vokabeln übrig:";
            // 
            // lvlPicutreBox1
            // 
            this.lvlPicutreBox1.Image = global::VokabelTrainer.Properties.Resources.level_arrow;
            this.lvlPicutreBox1.Location = new System.Drawing.Point(264, 9);
            this.lvlPicutreBox1.Name = "lvlPicutreBox1";
            this.lvlPicutreBox1.Size = new System.Drawing.Size(100, 50);
            this.lvlPicutreBox1.TabIndex = 13;
            this.lvlPicutreBox1.TabStop = false;
            // 
            // lvlPicutreBox2
            // 
            this.lvlPicutreBox2.Image = global::VokabelTrainer.Properties.Resources.level_arrow;
            this.lvlPicutreBox2.Location = new System.Drawing.Point(370, 9);
            this.lvlPicutreBox2.Name = "lvlPicutreBox2";
            this.lvlPicutreBox2.Size = new System.Drawing.Size(100, 50);
            this.lvlPicutreBox2.TabIndex = 14;
            this.lvlPicutreBox2.TabStop = false;
            // 
            // lvlPicutreBox3
            // 
            this.lvlPicutreBox3.Image = global::VokabelTrainer.Properties.Resources.level_arrow;
            this.lvlPicutreBox3.Location = new System.Drawing.Point(476, 9);
            this.lvlPicutreBox3.Name = "lvlPicutreBox3";
            this.lvlPicutreBox3.Size = new System.Drawing.Size(100, 50);
            this.lvlPicutreBox3.TabIndex = 15;
            this.lvlPicutreBox3.TabStop = false;
            // 
            // lvlPicutreBox4
            // 
            this.lvlPicutreBox4.Image = global::VokabelTrainer.Properties.Resources.level_arrow;
            this.lvlPicutreBox4.Location = new System.Drawing.Point(582, 9);
            this.lvlPicutreBox4.Name = "lvlPicutreBox4";
            this.lvlPicutreBox4.Size = new System.Drawing.Size(100, 50);
            this.lvlPicutreBox4.TabIndex = 16;
            this.lvlPicutreBox4.TabStop = false;
            // 
            // lvlPicutreBox5
            // 
            this.lvlPicutreBox5.Image = global::VokabelTrainer.Properties.Resources.level_arrow;
            this.lvlPicutreBox5.Location = new System.Drawing.Point(688, 9);
            this.lvlPicutreBox5.Name = "lvlPicutreBox5";
            this.lvlPicutreBox5.Size = new System.Drawing.Size(100, 50);
            this.lvlPicutreBox5.TabIndex = 17;
            this.lvlPicutreBox5.TabStop = false;
            // 
            // WordSessionForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(21)))), ((int)(((byte)(21)))), ((int)(((byte)(39)))));
            this.ClientSize = new System.Drawing.Size(800, 450);
            this.Controls.Add(this.lvlPicutreBox5);
            this.Controls.Add(this.lvlPicutreBox4);
            this.Controls.Add(this.lvlPicutreBox3);
            this.Controls.Add(this.lvlPicutreBox2);
            this.Controls.Add(this.lvlPicutreBox1);
            this.Controls.Add(this.wordSessionLabel5);
            this.Controls.Add(this.wordSessionLabel4);
            this.Controls.Add(this.wordSessionDoneButton);
            this.Controls.Add(this.wordSessionNextButton);
            this.Controls.Add(this.wordSessionSkipButton);
            this.Controls.Add(this.wordSessionTextbox2);
            this.Controls.Add(this.wordSessionTextbox1);
            this.Controls.Add(this.wordSessionLabel1);
            this.Controls.Add(this.wordSessionBackButton);
            this.Controls.Add(this.wordSessionCheckButton);
            this.Controls.Add(this.wordSessionLabel3);
            this.Controls.Add(this.wordSessionLabel2);
            this.ForeColor = System.Drawing.Color.White;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "WordSessionForm";
            this.Text = "Vokabel Trainer";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.WordSessionForm_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox2)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lvlPicutreBox5)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Label wordSessionLabel2;
        private System.Windows.Forms.Label wordSessionLabel3;
        private System.Windows.Forms.Button wordSessionCheckButton;
        private System.Windows.Forms.Button wordSessionNextButton;
        private System.Windows.Forms.Button wordSessionBackButton;
        private System.Windows.Forms.Label wordSessionLabel1;
        private System.Windows.Forms.RichTextBox wordSessionTextbox1;
        private System.Windows.Forms.RichTextBox wordSessionTextbox2;
        private System.Windows.Forms.Button wordSessionSkipButton;
        private System.Windows.Forms.Button wordSessionDoneButton;
        private System.Windows.Forms.Label wordSessionLabel4;
        private System.Windows.Forms.Label wordSessionLabel5;
        private System.Windows.Forms.PictureBox lvlPicutreBox1;
        private System.Windows.Forms.PictureBox lvlPicutreBox2;
        private System.Windows.Forms.PictureBox lvlPicutreBox3;
        private System.Windows.Forms.PictureBox lvlPicutreBox4;
        private System.Windows.Forms.PictureBox lvlPicutreBox5;
    }
}
