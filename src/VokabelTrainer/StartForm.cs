/*
 * Runs the start screen of a vocabulary trainer: it lists the stored foreign languages, shows word
 * counts for the selected one, and opens either a practice session or a word-entry form for it.
 * Each language handler maps the list box's SelectedIndex straight into _languageList, so
 * FillListBox must rebuild both together whenever languages are added or deleted. The user's own
 * language is held in _originLang, and the list box stays disabled until it exists, because
 * building the direction choices reads it. A second panel at the same position handles adding a
 * language, and the two are toggled by visibility.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using VokabelTrainer.Forms;
using VokabelTrainer.Models;

namespace VokabelTrainer
{
    public partial class StartForm : Form
    {
        /// <summary>
        /// Holds only non-origin languages, in list box order, so index i in the list box is
        /// element i here.
        /// </summary>
        private List<LanguageModel> _languageList = new List<LanguageModel>();
        /// <summary>
        /// Null until an origin language is saved; while null the list box is disabled so selection
        /// handlers never read it.
        /// </summary>
        private LanguageModel _originLang;
        private readonly Form _parentForm;

        public StartForm(Form parent = null)
        {
            _parentForm = parent;
            // Must run before the fill and view setup, which touch controls it creates.
            InitializeComponent();
            FillListBox();
            InitializeStartView();
        }

        private void InitializeStartView()
        {
            startViewWordCountTextbox.Visible = false;
            startViewStartButton.Enabled = false;
            startViewNewWordsButton.Enabled = false;
            // A null result blocks every language action until the user saves their own language.
            _originLang = SqliteDataAccess.GetOriginLanguage();
            if (_originLang != null)
            {
                startViewTextbox2.Text = _originLang.LangName;
                startViewTextbox3.Text = _originLang.Language;
            }
            else
            {
                startViewLanguageListBox.Enabled = false;
                startViewLabel7.Visible = true;
            }
        }

        private void LoadLanguages()
        {
            // Dropping the origin language here keeps the list box and this list index-aligned.
            _languageList = SqliteDataAccess.GetLanguages().Where(lang => !lang.IsOriginLang).ToList();
        }

        private void FillListBox()
        {
            LoadLanguages();
            startViewLanguageListBox.BeginUpdate();
            startViewLanguageListBox.Items.Clear();
            foreach (var entry in _languageList)
            {
                // Always true after the filter in LoadLanguages, so every entry is added and
                // alignment holds.
                if (!entry.IsOriginLang)
                {
                    startViewLanguageListBox.Items.Add(entry.LangName);
                }
            }
            startViewLanguageListBox.EndUpdate();
        }

        private void StartSessionButton_Click(object sender, EventArgs e)
        {
            if (startViewLanguageListBox.SelectedIndex == -1)
            {
                return;
            }

            var selectedLanguage = _languageList.ElementAt(startViewLanguageListBox.SelectedIndex);
            // True only for the first direction entry, which reads origin > selected language.
            var revert = (startViewComboBox1 != null && startViewComboBox1.SelectedIndex == 0);
            
            var newForm = new WordSessionForm(this, selectedLanguage, revert);
            newForm.Show();
            // The session form receives this form and can show it again.
            Hide();
        }

        private void StartViewAddLanguageButton_Click(object sender, EventArgs e)
        {
            startViewPanel.Visible = false;
            addLangViewPanel.Visible = true;
        }

        private void StartViewDeleteLanguageButton_Click(object sender, EventArgs e)
        {
            startViewLabel10.Visible = true;
            startViewDeleteNoButton.Visible = true;
            startViewDeleteYesButton.Visible = true;
        }

        private void StartViewNewWordsButton_Click(object sender, EventArgs e)
        {
            if (startViewLanguageListBox.SelectedIndex == -1)
            {
                return;
            }

            var selectedLanguage = _languageList.ElementAt(startViewLanguageListBox.SelectedIndex);
            var addWordsForm = new AddWordForm(this, selectedLanguage);
            addWordsForm.Show();
            Visible = false;
        }

        private void StartViewLanguageListBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (startViewLanguageListBox.SelectedIndex != -1)
            {
                var selectedLanguage = _languageList.ElementAt(startViewLanguageListBox.SelectedIndex);
                // The filter fragment limits the words to level 4 or lower before both counts are
                // taken.
                var allWords = SqliteDataAccess.GetWords(selectedLanguage.Language, "and level <= 4");

                var cntWords = allWords.Count();
                // A word counts as due when its remaining time is zero or negative; for example 10
                // words with 3 due show 10 stored and "3 ready", and enable Start.
                var cntAskedWords = allWords.Count(word => word.GetTimeTillDue() <= 0);
                
                startViewLabel2.Text = selectedLanguage.LangName;
                startViewWordCountTextbox.Text = cntWords.ToString();
                startViewLabel2.Visible = true;
                startViewLabel3.Visible = true;
                startViewLabel8.Text = $"Es stehen {cntAskedWords} Vokabeln zur Abfrage bereit!";
                startViewLabel8.Visible = true;
                startViewWordCountTextbox.Show();
                startViewStartButton.Enabled = (cntAskedWords > 0);
                startViewNewWordsButton.Enabled = true;

                // Cleared first because this runs on every selection, otherwise entries would pile
                // up.
                startViewComboBox1.Items.Clear();

                startViewComboBox1.Items.AddRange(new object[]
                {
                    _originLang.LangName+" > "+selectedLanguage.LangName,
                    selectedLanguage.LangName+" > "+_originLang.LangName
                });
                               
                // Selects origin > selected as the default direction.
                startViewComboBox1.SelectedIndex = 0;
            }
            else
            {
                startViewLabel2.Visible = false;
                startViewLabel3.Visible = false;
                startViewWordCountTextbox.Visible = false;
                startViewStartButton.Enabled = false;
            }
        }

        private void StartViewChangeOriginLangButton_Click(object sender, EventArgs e)
        {
            // The change and save buttons sit at the same spot, so hiding one reveals the other.
            startViewChangeOriginLangButton.Visible = false;
            startViewSaveOriginLangButton.Visible = true;
            startViewLabel5.Visible = true;
            startViewLabel6.Visible = true;
            startViewTextbox2.Enabled = true;
            startViewTextbox3.Enabled = true;
        }

        private void StartViewSaveOriginLangButton_Click(object sender, EventArgs e)
        {
            var origLang = new LanguageModel
            {
                LangName = startViewTextbox2.Text, Language = startViewTextbox3.Text, IsOriginLang = true
            };
            // Decides between inserting a first origin language and updating the existing one,
            // keyed by its old short code.
            var langInDb = SqliteDataAccess.GetOriginLanguage();
            if (langInDb == null)
            {
                SqliteDataAccess.NewLanguage(origLang);
            }
            else
            {
                SqliteDataAccess.UpdateLanguage(langInDb.Language, origLang);
            }

            startViewLabel7.Visible = false;
            // Selection is allowed from here on because _originLang is reloaded below.
            startViewLanguageListBox.Enabled = true;
            startViewChangeOriginLangButton.Visible = true;
            startViewSaveOriginLangButton.Visible = false;
            startViewLabel5.Visible = false;
            startViewLabel6.Visible = false;
            startViewTextbox2.Enabled = false;
            startViewTextbox3.Enabled = false;
            // Reloading from storage keeps the direction texts in line with what was saved.
            _originLang = SqliteDataAccess.GetOriginLanguage();
        }

        /// <summary>
        /// Runs only after the delete button revealed this confirmation pair; it deletes by the
        /// language's short code.
        /// </summary>
        private void StartViewDeleteYesButton_Click(object sender, EventArgs e)
        {
            // Check if a language is selected
            if (startViewLanguageListBox.SelectedIndex == -1)
            {
                return;
            }

            var selectedLanguage = _languageList.ElementAt(startViewLanguageListBox.SelectedIndex);

            SqliteDataAccess.DeleteLanguage(selectedLanguage.Language);
            // Rebuilding keeps _languageList and the list box aligned after the removal.
            FillListBox();
            startViewLabel10.Visible = false;
            startViewDeleteNoButton.Visible = false;
            startViewDeleteYesButton.Visible = false;
        }

        private void StartViewDeleteNoButton_Click(object sender, EventArgs e)
        {
            startViewLabel10.Visible = false;
            startViewDeleteNoButton.Visible = false;
            startViewDeleteYesButton.Visible = false;
        }

        private void StartViewBackupButton_Click(object sender, EventArgs e)
        {
            // The date uses the current culture's short format, and the dialog's default extension
            // is db.
            saveFileDialog1.FileName = $"VokabelTrainer Backup {DateTime.Today:d}";
            var dialogResult = saveFileDialog1.ShowDialog();
            // Had to check if a file was selected, otherwise crash when closing dialog
            try
            {
                if (dialogResult == DialogResult.OK && saveFileDialog1.FileName != "")
                {
                    // The relative path resolves against the process working directory. An
                    // existing file is replaced, as the dialog has asked; a copy that fails is
                    // reported below.
                    System.IO.File.Copy("./VokabelTrainerDB.db", saveFileDialog1.FileName, true);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Could not save Backup file: " + ex.Message);
            }
        }

        private void AddLangViewCancelButton_Click(object sender, EventArgs e)
        {
            // Fields are cleared so the next visit to this panel starts empty.
            addLangViewPanel.Hide();
            startViewPanel.Show();
            addLangViewTextbox1.Clear();
            addLangViewTextbox2.Clear();
        }

        private void AddLangViewSubmitButton_Click(object sender, EventArgs e)
        {
            var newLanguage = new LanguageModel
            {
                LangName = addLangViewTextbox1.Text, Language = addLangViewTextbox2.Text, IsOriginLang = false
            };
            SqliteDataAccess.NewLanguage(newLanguage);
            addLangViewPanel.Hide();
            startViewPanel.Show();
            addLangViewTextbox1.Clear();
            addLangViewTextbox2.Clear();
            // Reloads from storage so the new language gets its list position.
            FillListBox();
        }

        private void StartForm_FormClosing(object sender, FormClosingEventArgs e)
        {
        }
    }
}
