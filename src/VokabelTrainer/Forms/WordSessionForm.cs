/*
 * Runs one vocabulary quiz for a language. It loads the due words of level 0 to 4, shows them one
 * at a time in random order, and compares the typed answer with the stored translation or word,
 * depending on the direction. Words come from _wordList first. A word answered wrong has its level
 * lowered and moves to _wrongWordList, which is drawn from only once _wordList is empty. Level
 * changes are written back at once through SqliteDataAccess.UpdateWord. The Check, Next and Skip
 * buttons share one spot and switch visibility so that only the valid action shows, and the end
 * screen appears when both lists are empty.
 */
using System.Linq;
using System.Windows.Forms;
using System.Drawing;
using System;
using System.Collections.Generic;
using VokabelTrainer.Models;
using VokabelTrainer.Properties;
using System.Resources;

namespace VokabelTrainer.Forms
{
    public partial class WordSessionForm : Form
    {
        LanguageModel _originLanguage = new LanguageModel();
        readonly Form _parentForm;
        readonly LanguageModel _language;
        readonly bool _originToForeign;
        /// <summary>
        /// Due words not yet answered in this session; a word is removed from here before it is
        /// added to _wrongWordList, so it sits in at most one of the two lists.
        /// </summary>
        readonly List<WordModel> _wordList = new List<WordModel>();
        /// <summary>
        /// Words answered wrong in this session; they are asked again until answered right, without
        /// further level changes.
        /// </summary>
        readonly List<WordModel> _wrongWordList = new List<WordModel>();
        WordModel _currentWord = new WordModel();

        public WordSessionForm(Form parent, LanguageModel lang, bool originToForeign)
        {
            _parentForm = parent;
            _language = lang;
            _originToForeign = originToForeign;
            // InitializeComponent must run first because InitializeSession writes to the controls
            // it creates.
            InitializeComponent();
            InitializeSession();
        }

        private void InitializeSession()
        {
            _originLanguage = SqliteDataAccess.GetOriginLanguage();
            GetWordList();

            // Label2 sits above the prompt box and label3 above the answer box, so the direction
            // decides which language name each one shows.
            wordSessionLabel2.Text = _originToForeign ? _originLanguage.LangName : _language.LangName;
            wordSessionLabel3.Text = _originToForeign ? _language.LangName : _originLanguage.LangName;
            wordSessionDoneButton.Hide();
            wordSessionLabel4.Hide();
            LoadNextWord();
        }

        // Prüft die Eingabe des Benutzers auf korrektheit
        private void CheckWord(bool skip = false)
        {
            // bedingte verzweigung um zu überprüfen ob die Eingabe stimmt.
            if ((_originToForeign ? wordSessionTextbox2.Text == _currentWord.Translation : wordSessionTextbox2.Text == _currentWord.Word) | skip)
            {
                // The non-short-circuit "| skip" in the condition above makes Skip count as
                // correct whatever was typed; otherwise the comparison is an exact string match,
                // so "Hund" against "hund" fails.
                if (_wordList.Contains(_currentWord)) // Falls das Wordlist-Array die aktuelle Vokabel enthält wird ihr Level erhöht und sie wird in der Datenbank aktualisiert.
                {
                    _currentWord.Level += 1;
                    SqliteDataAccess.UpdateWord(_currentWord);
                    _wordList.Remove(_currentWord);
                }
                else
                {
                    // A repeated word leaves the session on a right answer, but its level, already
                    // lowered on the wrong answer, is not raised again.
                    _wrongWordList.Remove(_currentWord);
                }
                LoadNextWord();
                return;
            }
            // On a wrong answer the expected text is appended in parentheses and the box is locked
            // until Next or Skip is pressed.
            wordSessionTextbox2.AppendText(_originToForeign ? "\n(" + _currentWord.Translation + ")" : "\n(" + _currentWord.Word + ")");
            wordSessionTextbox2.ReadOnly = true;
            wordSessionSkipButton.Visible = true;
            wordSessionNextButton.Visible = true;
            wordSessionCheckButton.Visible = false;
        }

        private void GetWordList()
        {  
            // The level filter is passed as a query fragment; of those rows, only words whose
            // GetTimeTillDue is zero or less are kept, so a word that is not yet due is left out
            // of this session.
            foreach (WordModel word in SqliteDataAccess.GetWords(_language.Language, "and level <= 4")) // Holt alle Vokabeln in der DB welche ein Level kleiner gleich 4 haben.
            {
                Console.WriteLine(string.Format("Wort: {0} - Time: {1}", word.Word, word.GetTimeTillDue()));
                if (word.GetTimeTillDue() <= 0)
                {
                    _wordList.Add(word);
                }
            }
        }

        // Lädt die nächste Vokabel, falls keine vorhanden ist wird die Funktion EndSession() und ein String ausgegeben.
        private void LoadNextWord()
        {
            wordSessionTextbox2.BackColor = Color.White;
            wordSessionSkipButton.Visible = false;
            wordSessionTextbox2.ReadOnly = false;
            wordSessionTextbox1.Text = "";
            wordSessionTextbox2.Text = "";
            // The count covers both lists, so a word moved to _wrongWordList still counts as left.
            wordSessionLabel5.Text = string.Format("Vokabeln übrig: {0}", _wordList.Count() + _wrongWordList.Count());
            if (_wordList.Any()) // Überprüft ob die _wordList Vokabeln enthält.
            {
                _currentWord = _wordList.ElementAt(GetRandomInt(_wordList.Count())); // Legt die Variable _currentWord als Vokabel aus der _wordList fest.
                wordSessionTextbox1.Text = _originToForeign ? _currentWord.Word : _currentWord.Translation; // Geht die Ausgabe nach der Fremdsprache oder umgekehrt.
                SetLevelIndicator(_currentWord.Level);
            }else if (_wrongWordList.Any())
            {
                // Reached only after every fresh word is answered; the words answered wrong in
                // this session are then retried in random order.
                _currentWord = _wrongWordList.ElementAt(GetRandomInt(_wrongWordList.Count()));
                wordSessionTextbox1.Text = _originToForeign ? _currentWord.Word : _currentWord.Translation;
                SetLevelIndicator(_currentWord.Level);
            }
            else
            {
                EndSession();
                // The answer box was just hidden by EndSession, so this text is not shown.
                wordSessionTextbox2.Text = "Fertig";
            }
        }

        // Wird aufgerufen wenn die Vokabelsession beendet ist.
        private void EndSession()
        {
            wordSessionBackButton.Hide();
            wordSessionLabel2.Hide();
            wordSessionLabel3.Hide();
            wordSessionTextbox1.Hide();
            wordSessionTextbox2.Hide();
            wordSessionCheckButton.Hide();
            wordSessionSkipButton.Hide();
            wordSessionDoneButton.Show();
            wordSessionLabel4.Show();
        }

        static int GetRandomInt(int max) 
        {
            // Returns 0 to max-1; callers pass only the counts of lists checked as non-empty, so
            // max is at least 1.
            return new Random().Next(max);
        }

        // Visualisiert wie weit ein Wort in der progression ist.
        private void SetLevelIndicator(int lvl)
        {
            lvlPicutreBox1.Image = Resources.level_arrow;
            lvlPicutreBox2.Image = Resources.level_arrow;
            lvlPicutreBox3.Image = Resources.level_arrow;
            lvlPicutreBox4.Image = Resources.level_arrow;
            lvlPicutreBox5.Image = Resources.level_arrow;
            // Every arrow is reset first so that at most one is lit. Level 3 lights only the third
            // arrow, while level 0 or any value outside 1 to 5 leaves all five unlit.
            switch (lvl)
            {
                case 1:
                    lvlPicutreBox1.Image = Resources.level_arrow_active;
                    break;
                case 2:
                    lvlPicutreBox2.Image = Resources.level_arrow_active;
                    break;
                case 3:
                    lvlPicutreBox3.Image = Resources.level_arrow_active;
                    break;
                case 4:
                    lvlPicutreBox4.Image = Resources.level_arrow_active;
                    break;
                case 5:
                    lvlPicutreBox5.Image = Resources.level_arrow_active;
                    break;
            }
        }

        private void WordSessionCheckButton_Click(object sender, EventArgs e)
        {
            // The colour is set before CheckWord; a right answer resets it to white in
            // LoadNextWord, and a wrong one leaves it until the next word.
            wordSessionTextbox2.BackColor = Color.DarkKhaki;
            Console.WriteLine(wordSessionTextbox2.BackColor);
            CheckWord();
        }

        private void WordSessionBackButton_Click(object sender, EventArgs e)
        {
            // Hides instead of closing, because closing would fire WordSessionForm_FormClosing and
            // close the parent as well.
            _parentForm.Show();
            this.Hide();
        }

        private void WordSessionSkipButton_Click(object sender, EventArgs e)
        {
            wordSessionNextButton.Visible = false;
            wordSessionSkipButton.Visible = false;
            wordSessionCheckButton.Visible = true;
            // Button visibility is restored first, then CheckWord(true) treats the answer as right
            // and loads the next word.
            CheckWord(true);
        }

        private void WordSessionNextButton_Click(object sender, EventArgs e)
        {
            wordSessionNextButton.Visible = false;
            wordSessionSkipButton.Visible = false;
            wordSessionCheckButton.Visible = true;

            // Die ausgewählte Vokabel wird um 1 abgesenkt, wenn sie bereits im _wordList Array Enthalten ist.
            if (_wordList.Contains(_currentWord))
            {
                // Level 0 is the floor: level 0 stays 0, while level 3 becomes 2 and is saved.
                if (_currentWord.Level != 0)
                {
                    // The lowered level also applies to the word that moves to _wrongWordList below.
                    _currentWord.Level -= 1;
                    SqliteDataAccess.UpdateWord(_currentWord);

                }
                // Words already in _wrongWordList skip this block and stay there, so LoadNextWord
                // may draw them again.
                _wordList.Remove(_currentWord);
                _wrongWordList.Add(_currentWord);
            }
            


            LoadNextWord();
        }
        private void WordSessionForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Closing the session window by its frame closes the parent form too.
            _parentForm.Close();
        }
    }
}
