/*
 * Lets the user add and delete words of one language and view them in a list that is rebuilt from
 * SqliteDataAccess after every change. The sort and filter combo boxes each store a query fragment
 * in _order or _filter, and each reload passes both joined as the extra condition for GetWords.
 * The list view rows mirror _wordList in the same order, which is how a selected row maps back to
 * the word to delete. Closing this window also closes the parent form.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using VokabelTrainer.Models;

namespace VokabelTrainer.Forms
{
    public partial class AddWordForm : Form
    {
        private readonly LanguageModel _lang;
        private readonly Form _parentForm;
        /// <summary>
        /// Words currently shown; row i of the list view is _wordList[i].
        /// </summary>
        private List<WordModel> _wordList = new List<WordModel>();

        /// <summary>
        /// Query fragments kept across reloads so that a save or delete keeps the chosen filter and
        /// sort.
        /// </summary>
        string _filter = "";
        string _order = "";

        public AddWordForm(Form parent, LanguageModel language)
        {
            _parentForm = parent;
            _lang = language;
            InitializeComponent();
            LoadWordList();
            // Setting each index raises its SelectedIndexChanged handler, which reloads; the sort
            // is set last, so the list ends up showing all levels, newest first.
            addWordFilterComboBox.SelectedIndex = 0;
            addWordSortComboBox.SelectedIndex = 0;
            // The origin language name goes over the right-hand box, whose text is saved as Word.
            addWordLabel3.Text = SqliteDataAccess.GetOriginLanguage().LangName;
            addWordLabel2.Text = _lang.LangName;
        }

        /// <summary>
        /// Reload the new word list with the filter.
        /// </summary>
        /// <param name="additionalCondition">extra conditions</param>
        private void LoadWordList(string additionalCondition = null)
        {
            _wordList = SqliteDataAccess.GetWords(_lang.Language, additionalCondition);

            addWordListView.BeginUpdate();
            addWordListView.Items.Clear();
            // An empty result disables the list so no row can be selected for deletion.
            if (_wordList.Any())
            {
                addWordListView.Enabled = true;
                foreach (var word in _wordList)
                {
                    ListViewItem item = new ListViewItem(word.Word);
                    item.SubItems.Add(word.Translation);
                    item.SubItems.Add(word.Level.ToString());
                    // Days until due, shown with one decimal, e.g. 8.0.
                    item.SubItems.Add(word.GetTimeTillDue().ToString("F1"));
                    addWordListView.Items.Add(item);
                }
            }
            else
            {
                addWordListView.Enabled = false;
            }
            addWordListView.EndUpdate();
        }

        /// <summary>
        /// Adding a new Word to the current list.
        /// </summary>
        private void NewWordSaveButton_Click(object sender, EventArgs e)
        {
            // Both boxes need text; whitespace-only input still passes.
            if (addWordTextbox1.Text == "" || addWordTextbox2.Text == "")
                return;

            WordModel word = new WordModel
            {
                Language = _lang.Language,
                Word = addWordTextbox2.Text,
                Translation = addWordTextbox1.Text
            };

            addWordTextbox1.Text = "";
            addWordTextbox2.Text = "";
            // The fields are cleared and the first box is refocused before the save, so the next
            // pair can be typed at once.
            addWordTextbox1.Focus();

            SqliteDataAccess.NewWord(word);
            LoadWordList(_filter + " " + _order);
        }

        /// <summary>
        /// Deleting the selected entry from list.
        /// </summary>
        private void AddWordDeleteButton_Click(object sender, EventArgs e)
        {
            if (addWordListView.SelectedIndices.Count == 0)
                return;

            // Only the first selected row is deleted; its index is valid in _wordList because
            // LoadWordList adds the rows in list order.
            SqliteDataAccess.DeleteWord(_wordList.ElementAt(addWordListView.SelectedIndices[0]));

            LoadWordList(_filter + " " + _order);
        }

        /// <summary>
        /// Shows last form and hides this one.
        /// </summary>
        private void AddWordBackButton_Click(object sender, EventArgs e)
        {
            _parentForm.Show();
            // Hiding rather than closing skips FormClosing, so the parent stays open.
            this.Hide();
        }

        /// <summary>
        /// Sort the word list by selection in ComboBox
        /// </summary>
        private void AddWordSortComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            switch (addWordSortComboBox.SelectedIndex)
            {
                case 0:
                    _order = " order by wordID desc";
                    break;
                case 1:
                    _order = " order by wordID asc";
                    break;
                case 2:
                    _order = " order by level desc";
                    break;
                case 3:
                    _order = " order by level asc";
                    break;
                // Any other index, such as -1, keeps the previous order.
                default:
                    break;
            }
            LoadWordList(_filter + " " + _order);
        }

        /// <summary>
        /// Filtering the word list by selection in ComboBox
        /// </summary>
        private void AddWordFilterComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            int filterState = addWordFilterComboBox.SelectedIndex;
            // Combo index n maps to level n-1, e.g. "Level 3" at index 4 gives " and level = 3";
            // index 0 clears the filter.
            _filter = filterState == 0 ? "" : $" and level = {filterState - 1}";

            LoadWordList(_filter + " " + _order);
        }

        /// <summary>
        /// Closes the entire application when this window is closed.
        /// </summary>
        private void AddWordForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            _parentForm.Close();
        }
    }
}
