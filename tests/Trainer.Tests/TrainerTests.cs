/*
 * Tests the database trainer through its windows. Each test gets a fresh copy of the database in
 * its own temporary folder, which becomes the working directory so the relative connection path
 * reaches the copy. Rows are written with SQL through Execute, StartForm is built after them so it
 * loads them, and results are read back through SqliteDataAccess. Word ages are given in days
 * before today and turned into stored date text by Day, so due times depend only on level and age.
 * The last test checks the due-time rule itself on WordModel.
 */
using System;
using System.Data.SQLite;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using VokabelTrainer;
using VokabelTrainer.Forms;
using VokabelTrainer.Models;
using Xunit;

/// <summary>
/// The C# trainer around StartForm, on a copy of the empty VokabelTrainerDB.db in a temporary working
/// folder, where the connection string "./VokabelTrainerDB.db" finds it.
/// </summary>
public class TrainerTests : UI
{
    /// <summary>
    /// A new GUID folder per test keeps the copies of parallel or repeated runs apart.
    /// </summary>
    private readonly string _folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString());
    /// <summary>
    /// The working directory at construction, restored in Dispose.
    /// </summary>
    private readonly string _home = Environment.CurrentDirectory;

    public TrainerTests()
    {
        Directory.CreateDirectory(_folder);
        // Copied from the test output folder, so no test changes the database shipped with the
        // tests.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VokabelTrainerDB.db"), Path.Combine(_folder, "VokabelTrainerDB.db"));
        // Set after the copy; "./VokabelTrainerDB.db" and relative file names in the backup test
        // resolve against this folder.
        Environment.CurrentDirectory = _folder;
    }

    public override void Dispose()
    {
        base.Dispose();
        // Restored before deleting, so the folder is no longer the current directory when it is
        // removed.
        Environment.CurrentDirectory = _home;
        Directory.Delete(_folder, true);
    }

    private static void Execute(string sql, params object[] values)
    {
        // Each call opens and disposes its own connection, so no connection is left open between
        // steps of a test.
        using (var connection = new SQLiteConnection("Data Source=./VokabelTrainerDB.db"))
        using (var command = new SQLiteCommand(sql, connection))
        {
            connection.Open();
            // Values bind by position to @a, @b, @c and so on; the word insert passes word,
            // translation, level and date as @a to @d.
            for (int i = 0; i < values.Length; i++) command.Parameters.AddWithValue("@" + (char)('a' + i), values[i]);
            command.ExecuteNonQuery();
        }
    }

    /// <summary>
    /// Day(5) gives the date five days before today as "dd/MM/yyyy" text.
    /// </summary>
    private static string Day(int daysAgo) => DateTime.Today.AddDays(-daysAgo).ToString("dd/MM/yyyy");

    /// <summary>Origin language Deutsch (de), language Englisch (en) and its words, each word, translation, level, days since the last session.</summary>
    private static StartForm Start(params (string word, string translation, int level, int daysAgo)[] words)
    {
        // Deutsch is the origin language and Englisch the one trained; every word is stored under
        // 'en'.
        Execute("insert into Languages (language, langName, isOriginLang) values ('de', 'Deutsch', 1), ('en', 'Englisch', 0)");
        foreach (var w in words)
            Execute("insert into Words (word, translation, language, level, lastSession) values (@a, @b, 'en', @c, @d)", w.word, w.translation, w.level, Day(w.daysAgo));
        // Built after the inserts so its lists load these rows.
        var form = new StartForm();
        form.Show();
        return form;
    }

    /// <summary>
    /// Lists each word with its level in insert order, for example "tree2,house0".
    /// </summary>
    private static string Levels() => string.Join(",", SqliteDataAccess.GetWords("en", "order by wordID").Select(w => w.Word + w.Level));

    [Fact]
    public void FirstStartAsksForOriginLanguageThenChangesIt()
    {
        // Without Start there are no language rows, so the form asks for an origin language: the
        // list is disabled and a hint label is shown.
        var form = new StartForm();
        form.Show();
        Assert.False(Find<ListBox>(form, "startViewLanguageListBox").Enabled);
        Assert.True(Find<Label>(form, "startViewLabel7").Visible);

        // The second pass changes the origin from de to ch rather than adding a language, as the
        // checks after the loop show.
        foreach (var (name, code) in new[] { ("Deutsch", "de"), ("Schweizerdeutsch", "ch") })
        {
            Click(form, "startViewChangeOriginLangButton");
            Find<TextBox>(form, "startViewTextbox2").Text = name;
            Find<TextBox>(form, "startViewTextbox3").Text = code;
            Click(form, "startViewSaveOriginLangButton");
        }
        Assert.True(Find<ListBox>(form, "startViewLanguageListBox").Enabled);
        Assert.False(Find<Label>(form, "startViewLabel7").Visible);
        Assert.False(Find<TextBox>(form, "startViewTextbox2").Enabled);
        Assert.Equal("ch", SqliteDataAccess.GetOriginLanguage().Language);
        // The origin language is not among the trained languages.
        Assert.Empty(SqliteDataAccess.GetLanguages());
    }

    [Fact]
    public void AddLanguageOrCancel()
    {
        var form = Start();
        Click(form, "startViewAddLanguageButton");
        // The start panel is hidden while the add view is open.
        Assert.False(Find<Panel>(form, "startViewPanel").Visible);
        Find<TextBox>(form, "addLangViewTextbox1").Text = "Latein";
        Click(form, "addLangViewCancelButton");
        // Cancel clears the typed name.
        Assert.Equal("", Find<TextBox>(form, "addLangViewTextbox1").Text);

        Click(form, "startViewAddLanguageButton");
        Find<TextBox>(form, "addLangViewTextbox1").Text = "Französisch";
        Find<TextBox>(form, "addLangViewTextbox2").Text = "fr";
        Click(form, "addLangViewSubmitButton");
        Assert.True(Find<Panel>(form, "startViewPanel").Visible);
        // The list holds trained languages only, without the origin Deutsch.
        Assert.Equal(new[] { "Englisch", "Französisch" }, Find<ListBox>(form, "startViewLanguageListBox").Items.Cast<string>());
    }

    [Fact]
    public void DeleteLanguageWithYesOrNo()
    {
        var form = Start(("house", "Haus", 0, 0));
        var list = Find<ListBox>(form, "startViewLanguageListBox");
        list.SelectedIndex = 0;
        Click(form, "startViewDeleteLanguageButton");
        // No hides the question buttons and keeps the language.
        Click(form, "startViewDeleteNoButton");
        Assert.False(Find<Button>(form, "startViewDeleteYesButton").Visible);
        Assert.Single(list.Items);

        Click(form, "startViewDeleteLanguageButton");
        Click(form, "startViewDeleteYesButton");
        Assert.Empty(list.Items);
        // Yes removes the language and also its words.
        Assert.Empty(SqliteDataAccess.GetWords("en"));
    }

    [Fact]
    public void PickedLanguageShowsCountsAndDirections()
    {
        // House at level 0 and tree at level 1 aged five days, past its 3 days, are due; hill at
        // level 1 today is not; sea at level 5 counts in neither figure, giving 3 words and 2
        // ready.
        var form = Start(("house", "Haus", 0, 0), ("tree", "Baum", 1, 5), ("hill", "Hügel", 1, 0), ("sea", "Meer", 5, 0));
        Find<ListBox>(form, "startViewLanguageListBox").SelectedIndex = 0;
        Assert.Equal("3", Find<TextBox>(form, "startViewWordCountTextbox").Text);
        Assert.Equal("Es stehen 2 Vokabeln zur Abfrage bereit!", Find<Label>(form, "startViewLabel8").Text);
        // Both directions between the origin and the chosen language are offered.
        Assert.Equal(new[] { "Deutsch > Englisch", "Englisch > Deutsch" }, Find<ComboBox>(form, "startViewComboBox1").Items.Cast<string>());
        Assert.True(Find<Button>(form, "startViewStartButton").Enabled);
    }

    [Fact]
    public void WordListAddsDeletesFiltersSortsAndGoesBack()
    {
        var form = Start(("tree", "Baum", 2, 0));
        Find<ListBox>(form, "startViewLanguageListBox").SelectedIndex = 0;
        Click(form, "startViewNewWordsButton");
        var words = Open<AddWordForm>();
        // Opening the word list hides the start form.
        Assert.False(form.Visible);
        Find<RichTextBox>(words, "addWordTextbox1").Text = "Haus";
        // Only one field is filled, and this save adds nothing, as Levels shows below.
        Click(words, "newWordSaveButton");
        Find<RichTextBox>(words, "addWordTextbox2").Text = "house";
        // With both fields filled, house is added at level 0 after tree.
        Click(words, "newWordSaveButton");
        Assert.Equal("tree2,house0", Levels());

        var list = Find<ListView>(words, "addWordListView");
        // The default order puts house first; sort index 1 reverses it, and filter index 3 keeps
        // only tree.
        Assert.Equal(new[] { "house", "tree" }, list.Items.Cast<ListViewItem>().Select(i => i.Text));
        Find<ComboBox>(words, "addWordSortComboBox").SelectedIndex = 1;
        Assert.Equal(new[] { "tree", "house" }, list.Items.Cast<ListViewItem>().Select(i => i.Text));
        Find<ComboBox>(words, "addWordFilterComboBox").SelectedIndex = 3;
        Assert.Equal(new[] { "tree" }, list.Items.Cast<ListViewItem>().Select(i => i.Text));
        // Columns are word, translation, level and days till due: 10 for level 2 set today.
        Assert.Equal(new[] { "tree", "Baum", "2", "10,0" }, list.Items[0].SubItems.Cast<ListViewItem.ListViewSubItem>().Select(s => s.Text));

        list.Items[0].Selected = true;
        Click(words, "addWordDeleteButton");
        // After deleting the selected word the list is disabled.
        Assert.False(list.Enabled);
        Assert.Equal("house0", Levels());

        // Back shows the start form again and hides the word form.
        Click(words, "addWordBackButton");
        Assert.True(form.Visible);
        Assert.False(words.Visible);
    }

    [Fact]
    public void QuizAsksDueWordsInBothDirections()
    {
        // Same rows as the count test: house and tree are due, in an order the test does not fix,
        // so answers are looked up by question.
        var form = Start(("house", "Haus", 0, 0), ("tree", "Baum", 1, 5), ("hill", "Hügel", 1, 0), ("sea", "Meer", 5, 0));
        var answers = new[] { ("house", "Haus"), ("tree", "Baum") }.ToDictionary(p => p.Item1, p => p.Item2);
        Find<ListBox>(form, "startViewLanguageListBox").SelectedIndex = 0;
        Click(form, "startViewStartButton");
        var quiz = Open<WordSessionForm>();
        Assert.False(form.Visible);
        var question = Find<RichTextBox>(quiz, "wordSessionTextbox1");
        var answer = Find<RichTextBox>(quiz, "wordSessionTextbox2");
        Assert.Equal("Vokabeln übrig: 2", Find<Label>(quiz, "wordSessionLabel5").Text);

        // The first question is answered right and the second wrong.
        string right = question.Text;
        answer.Text = answers[right];
        Click(quiz, "wordSessionCheckButton");
        string wrong = question.Text;
        Assert.NotEqual(right, wrong);
        answer.Text = "falsch";
        Click(quiz, "wordSessionCheckButton");
        // A wrong answer is shown with the right one in brackets, and the box is locked.
        Assert.Equal("falsch\n(" + answers[wrong] + ")", answer.Text);
        Assert.True(answer.ReadOnly);
        Click(quiz, "wordSessionNextButton");
        // Next asks the wrong word again, with one word left.
        Assert.Equal(wrong, question.Text);
        Assert.Equal("Vokabeln übrig: 1", Find<Label>(quiz, "wordSessionLabel5").Text);
        answer.Text = "falsch";
        Click(quiz, "wordSessionCheckButton");
        Click(quiz, "wordSessionNextButton");
        answer.Text = "falsch";
        Click(quiz, "wordSessionCheckButton");
        // After two more wrong answers, skip ends the session and the end label is shown.
        Click(quiz, "wordSessionSkipButton");
        Assert.True(Find<Label>(quiz, "wordSessionLabel4").Visible);
        Assert.False(question.Visible);
        var levels = SqliteDataAccess.GetWords("en").ToDictionary(w => w.Word, w => w.Level);
        // The right word goes up one level, house 0 to 1 or tree 1 to 2; the wrong word drops to
        // 0.
        Assert.Equal(right == "house" ? 1 : 2, levels[right]);
        Assert.Equal(0, levels[wrong]);
        Click(quiz, "wordSessionDoneButton");
        Assert.True(form.Visible);

        // Direction index 1 asks the translation; only the wrong word, now at level 0, is due,
        // since the raised one waits 3 or 10 days.
        Find<ComboBox>(form, "startViewComboBox1").SelectedIndex = 1;
        Click(form, "startViewStartButton");
        quiz = Open<WordSessionForm>();
        Assert.Equal(answers[wrong], Find<RichTextBox>(quiz, "wordSessionTextbox1").Text);
        Assert.Equal("Englisch", Find<Label>(quiz, "wordSessionLabel2").Text);
        // Back returns to the start form and hides the quiz.
        Click(quiz, "wordSessionBackButton");
        Assert.True(form.Visible);
        Assert.False(quiz.Visible);
    }

    [Fact]
    public void QuizWithNoDueWordShowsEndScreen()
    {
        // One word at level 0, so it is due at once.
        var form = Start(("house", "Haus", 0, 0));
        Find<ListBox>(form, "startViewLanguageListBox").SelectedIndex = 0;
        Click(form, "startViewStartButton");
        // Answering Haus raises house to level 1 with today's date, due again in 3 days.
        Find<RichTextBox>(Open<WordSessionForm>(), "wordSessionTextbox2").Text = "Haus";
        Click(Open<WordSessionForm>(), "wordSessionCheckButton");
        Click(Open<WordSessionForm>(), "wordSessionDoneButton");
        // The second start finds no due word and opens on the end screen.
        Click(form, "startViewStartButton");
        var quiz = Open<WordSessionForm>();
        Assert.True(Find<Label>(quiz, "wordSessionLabel4").Visible);
        Click(quiz, "wordSessionDoneButton");
        Assert.True(form.Visible);
    }

    [Fact]
    public void BackupCopiesDatabaseToChosenFile()
    {
        var form = Start();
        string backup = Path.Combine(_folder, "sicher.db");
        // The file dialog gets the backup path typed in and is accepted.
        Answer(backup, DialogResult.OK);
        Click(form, "startViewBackupButton");
        Assert.Equal(File.ReadAllBytes("VokabelTrainerDB.db"), File.ReadAllBytes(backup));

        // A file that is there already is replaced once the dialog's question is answered.
        File.WriteAllText(backup, "alt");
        // The second OK answers the overwrite question the dialog brings for the existing file.
        Answer(backup, DialogResult.OK, DialogResult.OK);
        Click(form, "startViewBackupButton");
        Assert.Equal(File.ReadAllBytes("VokabelTrainerDB.db"), File.ReadAllBytes(backup));

        // A copy that fails is reported.
        File.Move("VokabelTrainerDB.db", "weg.db");
        // With the database moved away the copy fails; the second OK closes the error message.
        Answer(Path.Combine(_folder, "neu.db"), DialogResult.OK, DialogResult.OK);
        Click(form, "startViewBackupButton");
        // Five captions: one dialog, then dialog and question, then dialog and error.
        Assert.Equal(5, Captions.Count);
    }

    [Fact]
    public void TimeTillDueGrowsWithLevel()
    {
        // Builds a WordModel directly, with no database.
        double Due(int level, int daysAgo) => new WordModel { Level = level, LastSession = Day(daysAgo) }.GetTimeTillDue();
        // Level 1 today gives 3; level 2 four days ago gives 10 − 4 = 6; level 3 gives 30; level 4
        // a hundred days ago gives 90 − 100 = −10; levels 0 and 5 give 0 whatever the age.
        Assert.Equal(new double[] { 0, 3, 6, 30, -10, 0 }, new[] { Due(0, 9), Due(1, 0), Due(2, 4), Due(3, 0), Due(4, 100), Due(5, 9) });

        // A day above 12 is read back day-first under a month-first culture too.
        var culture = System.Threading.Thread.CurrentThread.CurrentCulture;
        // en-US reads short dates month first.
        System.Threading.Thread.CurrentThread.CurrentCulture = new System.Globalization.CultureInfo("en-US");
        try
        {
            // January 13 of last year: 13 cannot be read as a month, so only a day-first reading
            // gives this date.
            var day = new DateTime(DateTime.Today.Year - 1, 1, 13);
            // Level 1 adds 3 days to the negative distance from today.
            Assert.Equal((day - DateTime.Today).TotalDays + 3, new WordModel { Level = 1, LastSession = day.ToString("dd/MM/yyyy") }.GetTimeTillDue());
        }
        finally
        {
            // Restores the culture even when the assertion fails.
            System.Threading.Thread.CurrentThread.CurrentCulture = culture;
        }
    }
}
