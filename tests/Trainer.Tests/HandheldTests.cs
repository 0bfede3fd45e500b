/*
 * Exercises the handheld trainer and editor end to end. Each test writes one temporary vocabulary
 * file, builds the window through Program.Start with settings made here, and drives it by clicking
 * its buttons. Fields and methods of Form2 and Editor are reached by reflection, so a renamed
 * control or field fails only when the test runs. After a training run the whole file is compared
 * with Content, which checks the changed box numbers and also that the header, choice and lesson
 * lines come back as they were. Modal questions are answered through Answer, and their captions
 * are counted.
 */
using System;
using System.Collections.Specialized;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using SmartDeviceApplication1;
using Xunit;

/// <summary>
/// The handheld trainer: Form2 and Editor as its start builds them, on a temporary vocabulary file.
/// </summary>
public class HandheldTests : UI
{
    /// <summary>
    /// Path.GetTempFileName creates an empty file, so the path already exists before a test writes
    /// to it.
    /// </summary>
    private readonly string _file = Path.GetTempFileName();

    public override void Dispose()
    {
        // Windows are disposed first, so no editor or trainer still holds the path when the file
        // is deleted.
        base.Dispose();
        File.Delete(_file);
    }

    /// <summary>
    /// Searches the runtime type for the field, public or not; an unknown name gives a null
    /// FieldInfo and then a NullReferenceException.
    /// </summary>
    private static T Get<T>(object form, string field) =>
        (T)form.GetType().GetField(field, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(form);

    /// <summary>
    /// Finds only non-public instance methods; Invoke returns the result boxed, which callers cast,
    /// for example to int for naechsteKiste.
    /// </summary>
    private static object Call(object form, string method, params object[] args) =>
        form.GetType().GetMethod(method, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(form, args);

    /// <summary>
    /// Removes every "\r\n\r\n" from a label's text, so assertions compare only the words shown.
    /// </summary>
    private static string Text(Form2 form, string label) => Get<Label>(form, label).Text.Replace("\r\n\r\n", "");

    /// <summary>The lines of a vocabulary file as speicherVokabeln writes it, with the given choice and word lines.</summary>
    private static string Content(string letzteWahl, params string[] words) =>
        string.Join("\n", new[] { "Deutsch", "Englisch", "Tiere" }
            .Concat(Enumerable.Range(1, 7).Select(i => "lMal;" + i + ";"))
            .Concat(Enumerable.Range(1, 7).Select(i => "lMal2;" + i + ";"))
            .Concat(new[] { "letzteWahl;" + letzteWahl }).Concat(words)) + "\n";

    /// <summary>
    /// Defaults: ';' between fields, '#' between word and sentence, five boxes, side one asked
    /// first, words rather than sentences shown, normal mode, learning method 0.
    /// </summary>
    private static NameValueCollection Settings(int lernmethode = 0, int anzeige = 0, int ersteSprache = 0, string modus = "normal") =>
        new NameValueCollection
        {
            { "separator", ";" }, { "satzSeparator", "#" }, { "modus", modus }, { "kisten", "5" },
            { "lernmethode", lernmethode.ToString() }, { "anzeige", anzeige.ToString() }, { "ersteSprache", ersteSprache.ToString() }
        };

    /// <summary>
    /// The file is the only argument, so Program.Start builds the trainer rather than the editor.
    /// </summary>
    private Form2 Trainer(NameValueCollection settings, string letzteWahl, params string[] words)
    {
        File.WriteAllText(_file, Content(letzteWahl, words));
        var form = (Form2)Program.Start(new[] { _file }, settings);
        // Show makes the form visible, which PerformClick needs before it raises Click.
        form.Show();
        return form;
    }

    /// <summary>
    /// In these tests the first click of this button shows a question, the second shows the answer
    /// and the third counts it right.
    /// </summary>
    private static void Right(Form2 form) => Get<Button>(form, "rechterButton").PerformClick();

    private static void Wrong(Form2 form) => Get<Button>(form, "linkerButton").PerformClick();

    [Fact]
    public void TrainRightAndWrongUntilNothingIsLeft()
    {
        // Hund has no box fields yet; Katze is in box 3 on side one and box 1 on side two.
        var form = Trainer(Settings(), "", "Hund;dog", "Katze;cat;3;1");
        Right(form);
        Assert.Equal("Hund", Text(form, "vokabel1Label"));
        Assert.Equal("", Text(form, "vokabel2Label"));
        Right(form);
        Assert.Equal("dog", Text(form, "vokabel2Label"));
        Assert.Equal("FALSCH", Get<Button>(form, "linkerButton").Text);
        // A wrong answer ends the run with status "fertig" and writes the file: Hund gets box 1 on
        // both sides, and Katze, never asked, is written back unchanged.
        Wrong(form);
        Assert.Equal("fertig", form.status);
        Assert.Equal(Content("", "Hund;dog;1;1", "Katze;cat;3;1"), File.ReadAllText(_file));

        // Three right clicks raise a word without box fields to box 2 on side one.
        form = Trainer(Settings(), "", "Hund;dog");
        Right(form);
        Right(form);
        Right(form);
        Assert.Equal(Content("", "Hund;dog;2;1"), File.ReadAllText(_file));
    }

    [Fact]
    public void ChosenLessonIsTrainedAndFileIsWrittenBackUnchangedButForTheTraining()
    {
        // Program.Start reads this as two lessons starting at vokabeln indexes 1 (l;Haus) and 3
        // (ll;Garten), each with one word. Hund comes before the first lesson line and belongs to
        // none. letzteWahl "2#" picks the second lesson, so Baum is asked.
        var form = Trainer(Settings(), "2#", "Hund;dog;1;1", "l;Haus", "Tisch;table;1;1", "ll;Garten", "Baum;tree;1;1");
        Right(form);
        Assert.Equal("Baum", Text(form, "vokabel1Label"));
        Right(form);
        Right(form);
        // Only Baum's side-one box changes, from 1 to 2, and the lesson lines keep their places.
        Assert.Equal(Content("2#", "Hund;dog;1;1", "l;Haus", "Tisch;table;1;1", "ll;Garten", "Baum;tree;2;1"), File.ReadAllText(_file));

        form = Trainer(Settings(), "1#", "Hund;dog;1;1", "l;Haus", "Tisch;table;1;1");
        Right(form);
        // The middle button stops the run: status is "fertig" and the file is written as it was
        // read, with Tisch still in box 1.
        Get<Button>(form, "mittlererButton").PerformClick();
        Assert.Equal("fertig", form.status);
        Assert.Equal(Content("1#", "Hund;dog;1;1", "l;Haus", "Tisch;table;1;1"), File.ReadAllText(_file));
    }

    [Fact]
    public void PraxisShowsAnswerAtOnce()
    {
        // In praxis mode the answer is expected together with the question after one click.
        var form = Trainer(Settings(modus: "praxis"), "", "Hund;dog");
        Right(form);
        Assert.Equal("dog", Text(form, "vokabel2Label"));
    }

    [Fact]
    public void LearningMethodsOneAndTwoDrawAnotherBox()
    {
        // With method 1 a right answer leads on to another draw, so status is "vok1" and Hund is
        // asked again.
        var form = Trainer(Settings(lernmethode: 1), "", "Hund;dog");
        Right(form);
        Right(form);
        Right(form);
        Assert.Equal("vok1", form.status);
        Assert.Equal("Hund", Text(form, "vokabel1Label"));

        // With method 2 the raised word is drawn from box 2, and the theme label shows that box
        // after the file's theme "Tiere".
        form = Trainer(Settings(lernmethode: 2), "", "Hund;dog");
        Right(form);
        Right(form);
        Right(form);
        Assert.Equal("TiereFach 2)", Get<Label>(form, "themaLabel").Text);
        Assert.Equal("Hund", Text(form, "vokabel1Label"));
    }

    [Fact]
    public void SentenceModeShowsSentenceOrFallsBackToWord()
    {
        // anzeige 1 shows the sentence after '#' on each side; Hund has no sentence at all.
        var form = Trainer(Settings(anzeige: 1), "", "Katze#Die Katze schläft.;cat#The cat sleeps.;1;1", "Hund;dog;2;1");
        Right(form);
        Right(form);
        Assert.Equal("Die Katze schläft.", Text(form, "vokabel1Label"));
        Assert.Equal("The cat sleeps.", Text(form, "vokabel2Label"));
        // kiste is set directly before the wrong answer; the test only checks that the click runs
        // without an exception.
        form.kiste = 2;
        Wrong(form);

        // Side one has an empty sentence, so the words are shown on both sides, even though side
        // two has "A dog.".
        form = Trainer(Settings(anzeige: 1), "", "Hund#;dog#A dog.");
        Right(form);
        Right(form);
        Assert.Equal("Hund", Text(form, "vokabel1Label"));
        Assert.Equal("dog", Text(form, "vokabel2Label"));

        // With the default display only the part before '#' is shown.
        form = Trainer(Settings(), "", "Katze#Die Katze schläft.;cat#The cat sleeps.");
        Right(form);
        Assert.Equal("Katze", Text(form, "vokabel1Label"));
    }

    [Fact]
    public void SecondLanguageFirstAsksAndMovesSideTwo()
    {
        // ersteSprache 1 asks side two, dog, and shows Hund as the answer; the right answer raises
        // the fourth field from 1 to 2 and leaves the third at 3.
        var form = Trainer(Settings(ersteSprache: 1), "", "Hund;dog;3;1");
        Right(form);
        Assert.Equal("dog", Text(form, "vokabel1Label"));
        Right(form);
        Assert.Equal("Hund", Text(form, "vokabel2Label"));
        Right(form);
        Assert.Equal(Content("", "Hund;dog;3;2"), File.ReadAllText(_file));
    }

    [Fact]
    public void BoxGoesUpToTheLastAndBackToOne()
    {
        // Both words start in box 5, the last of the five set by Settings, and kiste is set to 5
        // so that box is trained.
        var form = Trainer(Settings(), "", "Hund;dog;5;1", "Katze;cat;5;1");
        form.kiste = 5;
        // The first word asked is answered right and stays in box 5, as there is no higher box;
        // the second is answered wrong and falls to box 1.
        Right(form);
        Right(form);
        Right(form);
        Right(form);
        Wrong(form);
        // Entries 0 and 2 of kisteSprache are read as the two words' boxes and sorted, so either
        // order of asking passes.
        Assert.Equal(new[] { 5, 1 }, new[] { form.kisteSprache[0], form.kisteSprache[2] }.OrderByDescending(k => k));
    }

    [Fact]
    public void NextBoxHasWordsOrIsTenAndShuffleKeepsEveryIndex()
    {
        var form = Trainer(Settings(), "", "Hund;dog;2;1", "Katze;cat;4;1");
        // Fifty draws over five boxes are expected to give only the filled boxes 2 and 4, each at
        // least once.
        var drawn = Enumerable.Range(0, 50).Select(i => (int)Call(form, "naechsteKiste", 5)).Distinct().OrderBy(k => k);
        Assert.Equal(new[] { 2, 4 }, drawn);
        // Sorting the result checks that mischen returns 0 to 19 reordered, with every index
        // exactly once.
        Assert.Equal(Enumerable.Range(0, 20), ((int[])Call(form, "mischen", Enumerable.Range(0, 20).ToArray())).OrderBy(i => i));

        form = Trainer(Settings(), "");
        // With no word lines at all, naechsteKiste is expected to return 10, a value outside the
        // five boxes.
        Assert.Equal(10, (int)Call(form, "naechsteKiste", 5));
    }

    private Editor Edit(string content)
    {
        // Writes the raw text with no header lines; "edit" as first argument makes Program.Start
        // build the editor.
        File.WriteAllText(_file, content);
        var editor = (Editor)Program.Start(new[] { "edit", _file }, Settings());
        editor.Show();
        return editor;
    }

    [Fact]
    public void EditorShowsCountAndInsertsSeparatorsAtCaret()
    {
        var editor = Edit("Hunddog");
        var text = Get<TextBox>(editor, "inhaltTextBox");
        // The count label shows the length against the 64000 limit and the rest: 7 characters
        // leave 64000 − 7 = 63993.
        Assert.Equal("7/64000, noch 63993 Zeichen", Get<Label>(editor, "zeichenLabel").Text);
        Assert.Equal(_file, Get<Label>(editor, "dateiLabel").Text);
        // With the caret after "Hund", ';' and then '#' are inserted, the second after the first,
        // giving "Hund;#dog".
        text.SelectionStart = 4;
        Get<Button>(editor, "separatorButton").PerformClick();
        Get<Button>(editor, "zeilenSeparatorButton").PerformClick();
        Assert.Equal("Hund;#dog", text.Text);
        // The "* " prefix marks the text as changed since it was loaded.
        Assert.StartsWith("* ", Get<Label>(editor, "zeichenLabel").Text);
    }

    [Fact]
    public void EditorReplacesEverySelectedAfterQuestion()
    {
        var editor = Edit("Hund,,dog,");
        var text = Get<TextBox>(editor, "inhaltTextBox");
        // With allCheckBox set, a separator button replaces every occurrence of the selected text,
        // after a question.
        Get<CheckBox>(editor, "allCheckBox").Checked = true;
        text.Select(4, 1);
        // No leaves the text unchanged.
        Answer(null, DialogResult.No);
        Get<Button>(editor, "separatorButton").PerformClick();
        Assert.Equal("Hund,,dog,", text.Text);
        text.Select(4, 1);
        // Yes turns all three commas into ';'.
        Answer(null, DialogResult.Yes);
        Get<Button>(editor, "separatorButton").PerformClick();
        Assert.Equal("Hund;;dog;", text.Text);
        text.Select(4, 1);
        // The selected ';' is replaced in all three places by the line separator '#'.
        Answer(null, DialogResult.Yes);
        Get<Button>(editor, "zeilenSeparatorButton").PerformClick();
        Assert.Equal("Hund##dog#", text.Text);
        text.Select(0, 0);
        // An empty selection still brings the question, but Yes changes nothing.
        Answer(null, DialogResult.Yes);
        Get<Button>(editor, "separatorButton").PerformClick();
        Assert.Equal("Hund##dog#", text.Text);
        // Each of the four clicks brought one question, each captioned "ACHTUNG!".
        Assert.Equal(new[] { "ACHTUNG!", "ACHTUNG!", "ACHTUNG!", "ACHTUNG!" }, Captions);
    }

    [Fact]
    public void EditorSetsWrapFontSizeAndBold()
    {
        var editor = Edit("Hund;dog");
        var text = Get<TextBox>(editor, "inhaltTextBox");
        Get<CheckBox>(editor, "WordWrap").CheckState = CheckState.Checked;
        Get<ComboBox>(editor, "fontnameComboBox").SelectedIndex = 0;
        Get<NumericUpDown>(editor, "fontsizeUpDown").Value = 14;
        Get<CheckBox>(editor, "fettCheckBox").CheckState = CheckState.Unchecked;
        Assert.True(text.WordWrap);
        Assert.Equal(14, text.Font.Size);
        Assert.False(text.Font.Bold);
        // The input button enables the soft keyboard panel, checked through its Enabled flag.
        Get<Button>(editor, "inputButton").PerformClick();
        Assert.True(Get<Microsoft.WindowsCE.Forms.InputPanel>(editor, "inputPanel1").Enabled);
    }

    [Fact]
    public void EditorSavesSavesAsOrCancels()
    {
        var editor = Edit("Hund;dog");
        Get<TextBox>(editor, "inhaltTextBox").Text = "Katze;cat";
        // Cancel closes the editor without writing.
        Get<Button>(editor, "cancelButton").PerformClick();
        Assert.True(editor.IsDisposed);
        Assert.Equal("Hund;dog", File.ReadAllText(_file));

        editor = Edit("Hund;dog");
        Get<TextBox>(editor, "inhaltTextBox").Text = "Katze;cat";
        string copy = _file + ".csv";
        // Save-as writes only the chosen path; the opened file keeps its old text.
        Answer(copy, DialogResult.OK);
        Get<Button>(editor, "saveAsButton").PerformClick();
        Assert.Equal("Katze;cat", File.ReadAllText(copy));
        Assert.Equal("Hund;dog", File.ReadAllText(_file));
        File.Delete(copy);

        editor = Edit("Hund;dog");
        Get<TextBox>(editor, "inhaltTextBox").Text = "Katze;cat";
        // Save writes the opened file and closes the editor.
        Get<Button>(editor, "saveButton").PerformClick();
        Assert.True(editor.IsDisposed);
        Assert.Equal("Katze;cat", File.ReadAllText(_file));

        // A save that fails is reported and the editor stays open with the text.
        editor = Edit("Hund;dog");
        // A folder under the file's name makes the write fail.
        File.Delete(_file);
        Directory.CreateDirectory(_file);
        Answer(null, DialogResult.OK);
        Get<Button>(editor, "saveButton").PerformClick();
        Directory.Delete(_file);
        Assert.False(editor.IsDisposed);
        // Two captions: the save-as window answered earlier, then the error message.
        Assert.Equal(2, Captions.Count);
    }

    [Fact]
    public void NewFileIsSavedThroughDialog()
    {
        // Without a file argument the editor starts empty, labelled "Neue Datei", and saving asks
        // for a path.
        var editor = (Editor)Program.Start(new[] { "edit" }, Settings());
        editor.Show();
        Assert.Equal("Neue Datei", Get<Label>(editor, "dateiLabel").Text);
        Get<TextBox>(editor, "inhaltTextBox").Text = "Maus;mouse";
        // Deleted first, so the dialog raises no overwrite question for the single answer given.
        File.Delete(_file);
        Answer(_file, DialogResult.OK);
        Get<Button>(editor, "saveButton").PerformClick();
        Assert.Equal("Maus;mouse", File.ReadAllText(_file));
    }

    [Fact]
    public void FileOverLimitIsRefused()
    {
        // One character over the 64000 limit.
        File.WriteAllText(_file, new string('a', 64001));
        // Answer is set before Start because the refusal message shows while the editor is built;
        // the editor is already disposed when Start returns.
        Answer(null, DialogResult.OK);
        var editor = (Editor)Program.Start(new[] { "edit", _file }, Settings());
        Assert.True(editor.IsDisposed);
        Assert.Single(Captions);
    }
}
