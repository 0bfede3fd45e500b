''' <summary>One test a job of the card-box trainer, through frmMain as the program opens it.</summary>
Public Class FrmMainTests
    Inherits UI

    ''' <summary>
    ''' Rows come back joined by ";" and columns by ",", as the expected strings show, e.g.
    ''' "Haus,house,1;Baum,tree,1".
    ''' </summary>
    Private Function Words() As String
        Return DB.GetData("select DATA_A,DATA_B,LEVEL_W from DATA order by ID")
    End Function

    <Fact>
    Public Sub DeckListIsLoadedOnStart()
        Seed()
        Form.Show()
        ' Each deck is listed as its ID and name, joined by a comma.
        Assert.Equal({"1,Englisch"}, Form.cmbCards.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub CreateDeckOrCancel()
        Form.Show()
        Form.cmdNew.PerformClick()
        Form.txtNewCardName.Text = "Latein"
        ' Cancel hides the panel and empties the name box.
        Form.cmdNewCardCancle.PerformClick()
        Assert.False(Form.pnlNewCard.Visible)
        Assert.Equal("", Form.txtNewCardName.Text)

        Form.cmdNew.PerformClick()
        Form.txtNewCardName.Text = "O'Neil"
        Form.txtNewCardDescription.Text = "Namen"
        ' Answer is set up before the click, since PerformClick does not return while the modal
        ' box is open; its timer closes the box.
        Answer(DialogResult.OK)
        Form.cmdNewCardCreate.PerformClick()
        ' The apostrophe in the name is stored as typed; the description follows, then five zeros.
        Assert.Equal("1,O'Neil,Namen,0,0,0,0,0", DB.GetData("select * from MAIN"))
        Assert.Contains("1,O'Neil", Form.cmbCards.Items.Cast(Of String)())
        Assert.Equal({"Neu Kartei erstellen"}, Captions)
    End Sub

    <Fact>
    Public Sub DeleteDeckAfterConfirmation()
        Seed("Haus,house,1")
        Form.Show()
        Form.cmbCards.SelectedIndex = 0
        ' No keeps the deck; after Yes and OK both the MAIN row and its DATA rows are gone, with
        ' three boxes shown in all.
        Answer(DialogResult.No)
        Form.cmdDelete.PerformClick()
        Assert.Equal("1,Englisch", DB.GetData("select ID,NAME from MAIN"))

        Form.cmbCards.SelectedIndex = 0
        Answer(DialogResult.Yes, DialogResult.OK)
        Form.cmdDelete.PerformClick()
        Assert.Equal("", DB.GetData("select ID from MAIN") & DB.GetData("select ID from DATA"))
        Assert.Equal({"Kartei Löschen", "Kartei Löschen", "Kartei Löschen"}, Captions)
    End Sub

    <Fact>
    Public Sub OpenDeckAndGoBackToMenu()
        Seed()
        OpenDeck()
        Assert.Equal("Englisch", Form.lblKarteiName.Text)
        ' Child index 0 is the front of the form's z-order, so the card menu panel is the one on
        ' top.
        Assert.Equal(0, Form.Controls.GetChildIndex(Form.pnlCardMenu))
        Form.cmdExit.PerformClick()
        Assert.Equal(0, Form.Controls.GetChildIndex(Form.pnlMainMenu))
    End Sub

    <Fact>
    Public Sub AddOneWord()
        Seed()
        OpenDeck(0)
        Assert.True(Form.pnlAddWord.Visible)
        Form.txtAddWordsQuestion.Text = "Haus"
        ' A question with no answer brings up a "Fehler" box and adds nothing.
        Answer(DialogResult.OK)
        Form.cmdAddWordsAdd.PerformClick()
        Assert.Equal("", Words())

        Form.txtAddWordsQuestion.Text = "Haus; Gebäude"
        Form.txtAddWordsAnswer.Text = "house, building"
        Answer(DialogResult.OK)
        Form.cmdAddWordsAdd.PerformClick()
        ' The added word goes in on level 1, and the panel closes after a box with an empty
        ' caption.
        Assert.Equal("Haus; Gebäude,house, building,1", Words())
        Assert.False(Form.pnlAddWord.Visible)
        Assert.Equal({"Fehler", ""}, Captions)
        ' A word holding a comma or semicolon is trained whole.
        Form.cmbLevel.SelectedIndex = 0
        Form.cmdTrain.PerformClick()
        Assert.Equal("Haus; Gebäude", Form.lblTrainingQuestion.Text)
        Form.cmdTrainingSolution.PerformClick()
        Assert.Equal("house, building", Form.txtTrainingAnswer.Text)
    End Sub

    <Fact>
    Public Sub ImportWordList()
        Dim List As String = Path.GetTempFileName() & ".txt"
        ' The empty line and "Berg", which has no answer, are expected to be left out of the
        ' import.
        File.WriteAllText(List, "Haus;house" & vbCrLf & vbCrLf & "Baum;tree" & vbCrLf & "Berg" & vbCrLf)
        Seed()
        OpenDeck(0)
        Form.rdbList.Checked = True
        ' Add with no path chosen yet gives a "Fehler" box.
        Answer(DialogResult.OK)
        Form.cmdAddWordsAdd.PerformClick()
        ' With a file name, the queued result only counts the file dialog: the path is typed into
        ' it and its accept button is clicked instead.
        Answer(List, DialogResult.OK)
        Form.cmdAddWordsSearch.PerformClick()
        Assert.Equal(List, Form.txtAddWordsPath.Text)
        Answer(DialogResult.OK)
        Form.cmdAddWordsAdd.PerformClick()
        File.Delete(List)
        Assert.Equal("Haus,house,1;Baum,tree,1", Words())
        Assert.Equal("Fehler", Captions(0))
    End Sub

    <Fact>
    Public Sub EditWordChosenInList()
        Seed("Haus,house,1", "Baum,tree,2")
        ' Word action 1 is the change panel; choosing a list entry fills the edit boxes, and
        ' entries read ID, question, answer and level.
        OpenDeck(1)
        Form.lsbChangeWordsList.SelectedIndex = 1
        Assert.Equal("Baum", Form.txtChangeWordsQuestion.Text)
        Form.txtChangeWordsAnswer.Text = "wood"
        Form.cmdChangeWordsChange.PerformClick()
        Assert.Equal("Haus,house,1;Baum,wood,2", Words())
        Assert.Equal("2,Baum,wood,2", Form.lsbChangeWordsList.Items(1))
    End Sub

    <Fact>
    Public Sub RemoveCheckedWordsAfterConfirmation()
        Seed("Haus,house,1", "Baum,tree,1")
        OpenDeck(2)
        Form.clbRemoveWordsList.SetItemChecked(0, True)
        ' Word action 2 is the remove panel; Yes confirms and OK closes the box that follows.
        Answer(DialogResult.Yes, DialogResult.OK)
        Form.cmdRemoveWordsRemove.PerformClick()
        Assert.Equal("Baum,tree,1", Words())
        Assert.False(Form.pnlRemoveWords.Visible)
        Assert.Empty(Form.clbRemoveWordsList.Items)
    End Sub

    <Fact>
    Public Sub SaveLevelModes()
        Seed()
        OpenDeck()
        Form.cmdConfig.PerformClick()
        Form.cmbCardConfig3.SelectedIndex = 2
        Form.cmbCardConfig5.SelectedIndex = 1
        Answer(DialogResult.OK)
        Form.cmdCardConfigSave.PerformClick()
        ' Combo boxes 3 and 5 store their selected index as LEVEL1_3_MODE and LEVEL1_5_MODE; the
        ' others stay 0.
        Assert.Equal("0,0,2,0,1", DB.GetData("select LEVEL1_1_MODE,LEVEL1_2_MODE,LEVEL1_3_MODE,LEVEL1_4_MODE,LEVEL1_5_MODE from MAIN"))
        Assert.False(Form.pnlCardConfig.Visible)
    End Sub

    <Fact>
    Public Sub TrainLevelToTheEnd()
        Seed("Haus,house,2", "Baum,tree,2")
        Dim Answers As New Dictionary(Of String, String) From {{"Haus", "house"}, {"Baum", "tree"}}
        OpenDeck()
        ' Index 1 of cmbLevel is level 2; the test does not rely on the order of the words and
        ' reads each question from the label.
        Form.cmbLevel.SelectedIndex = 1
        Form.cmdTrain.PerformClick()
        Assert.Equal(0, Form.Controls.GetChildIndex(Form.pnlTrainingMenu))
        ' lblWords shows the number of the current word over the count of words in the level.
        Assert.Equal("1 / 2", Form.lblWords.Text)
        Dim First As String = Form.lblTrainingQuestion.Text
        Form.txtTrainingAnswer.Text = Answers(First)
        Form.cmdTrainingCheck.PerformClick()
        Assert.EndsWith("Richtige Antwort", Form.txtTrainingAnswer.Text)
        Assert.False(Form.cmdTrainingCheck.Enabled)

        Form.cmdTrainingNext.PerformClick()
        Assert.Equal("2 / 2", Form.lblWords.Text)
        Dim Second As String = Form.lblTrainingQuestion.Text
        Form.txtTrainingAnswer.Text = "falsch"
        Form.cmdTrainingCheck.PerformClick()
        ' A wrong answer is followed by "Richtige Antwort :", a new line and the right answer.
        Assert.EndsWith("Richtige Antwort :" & vbNewLine & Answers(Second), Form.txtTrainingAnswer.Text)

        ' The last Next ends the round with an "Abgeschlossen" box and goes back to the card menu;
        ' the right word rose from 2 to 3 and the wrong one fell to 1.
        Answer(DialogResult.OK)
        Form.cmdTrainingNext.PerformClick()
        Assert.Equal({"Abgeschlossen"}, Captions)
        Assert.Equal(0, Form.Controls.GetChildIndex(Form.pnlCardMenu))
        Assert.Equal("3", DB.GetData("select LEVEL_W from DATA where DATA_A='" & First & "'"))
        Assert.Equal("1", DB.GetData("select LEVEL_W from DATA where DATA_A='" & Second & "'"))
    End Sub

    ''' <summary>Opens the deck and trains level 1, which holds only "Haus", with the right answer to the end.</summary>
    Private Sub TrainHausRightToTheEnd()
        OpenDeck()
        Form.cmbLevel.SelectedIndex = 0
        Form.cmdTrain.PerformClick()
        Form.txtTrainingAnswer.Text = "house"
        Form.cmdTrainingCheck.PerformClick()
        ' Answered before Next, since Next on the last word opens the "Abgeschlossen" box.
        Answer(DialogResult.OK)
        Form.cmdTrainingNext.PerformClick()
    End Sub

    <Fact>
    Public Sub SecondRoundInSessionAsksEveryWordOnce()
        Seed("Haus,house,1", "Baum,tree,2")
        TrainHausRightToTheEnd()
        ' Haus rose from level 1 to 2 in the first round, so level 2 now holds two words and each
        ' is asked once.
        Form.cmbLevel.SelectedIndex = 1
        Form.cmdTrain.PerformClick()
        Assert.Equal("1 / 2", Form.lblWords.Text)
        Form.cmdTrainingSolution.PerformClick()
        Form.cmdTrainingNext.PerformClick()
        Assert.Equal("2 / 2", Form.lblWords.Text)
        Form.cmdTrainingSolution.PerformClick()
        Answer(DialogResult.OK)
        Form.cmdTrainingNext.PerformClick()
        Assert.Equal({"Abgeschlossen", "Abgeschlossen"}, Captions)
    End Sub

    <Fact>
    Public Sub TrainAgainOnEmptiedLevelSaysEmpty()
        Seed("Haus,house,1")
        TrainHausRightToTheEnd()
        Answer(DialogResult.OK)
        ' Level 1 is empty now, so Train opens a "Leer" box instead of training.
        Form.cmdTrain.PerformClick()
        Assert.Equal({"Abgeschlossen", "Leer"}, Captions)
        ' A level emptied by removing its words while it is selected says so too.
        Form.cmbLevel.SelectedIndex = 1
        Form.cmbWords.SelectedIndex = 2
        Form.cmdNewWords.PerformClick()
        Form.clbRemoveWordsList.SetItemChecked(0, True)
        ' One timer handles all three boxes: Yes and OK for the removal, both captioned "Löschen",
        ' then OK for the "Leer" box of the now empty level 2.
        Answer(DialogResult.Yes, DialogResult.OK, DialogResult.OK)
        Form.cmdRemoveWordsRemove.PerformClick()
        Form.cmdTrain.PerformClick()
        Assert.Equal({"Abgeschlossen", "Leer", "Löschen", "Löschen", "Leer"}, Captions)
    End Sub

    <Fact>
    Public Sub CancelTrainingAfterConfirmation()
        Seed("Haus,house,1", "Baum,tree,1")
        OpenDeck()
        Form.cmbLevel.SelectedIndex = 0
        Form.cmdTrain.PerformClick()
        ' Whichever word is shown gets its right answer.
        Form.txtTrainingAnswer.Text = If(Form.lblTrainingQuestion.Text = "Haus", "house", "tree")
        Form.cmdTrainingCheck.PerformClick()
        Answer(DialogResult.No)
        Form.cmdTrainingExit.PerformClick()
        Assert.Equal(0, Form.Controls.GetChildIndex(Form.pnlTrainingMenu))
        Answer(DialogResult.Yes)
        Form.cmdTrainingExit.PerformClick()
        Assert.Equal(0, Form.Controls.GetChildIndex(Form.pnlCardMenu))
        ' The sum 3 means the answered word rose from 1 to 2 even though training was cancelled.
        Assert.Equal("3", DB.GetData("select sum(LEVEL_W) from DATA"))
        Form.cmdTrain.PerformClick()
        ' A new training starts with both buttons enabled and the answer text black again.
        Assert.True(Form.cmdTrainingCheck.Enabled And Form.cmdTrainingSolution.Enabled)
        Assert.Equal(Drawing.Color.Black, Form.txtTrainingAnswer.ForeColor)
    End Sub

    <Fact>
    Public Sub HoverShowsDescription()
        Form.Show()
        ' OnMouseEnter and OnMouseLeave are protected members of Control, so they are reached
        ' through reflection to raise the hover events.
        Dim Hover = Sub(Button As Button, Method As String) GetType(Control).GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Button, {EventArgs.Empty})
        Hover(Form.cmdNew, "OnMouseEnter")
        Assert.Equal("Neue Kartei erstellen.", Form.lblDescriptionMain.Text)
        Hover(Form.cmdNew, "OnMouseLeave")
        Assert.Equal("", Form.lblDescriptionMain.Text)
    End Sub
    <Fact>
    Public Sub LevelShowsItsWordCount()
        Seed("Haus,house,1", "Baum,tree,2", "Berg,mountain,2", "Tal,valley,2")
        OpenDeck()
        ' Index 2 is level 3, which has no words: the count shows 0 and Train gives "Leer".
        Form.cmbLevel.SelectedIndex = 2
        Assert.Equal("0", Form.lblWordCount.Text)
        Answer(DialogResult.OK)
        Form.cmdTrain.PerformClick()
        Assert.Equal({"Leer"}, Captions)
        Form.cmbLevel.SelectedIndex = 1
        ' Level 2 holds three words and level 1 only Haus, which is therefore the word asked.
        Assert.Equal("3", Form.lblWordCount.Text)
        Form.cmbLevel.SelectedIndex = 0
        Assert.Equal("1", Form.lblWordCount.Text)
        Form.cmdTrain.PerformClick()
        Assert.Equal("Haus", Form.lblTrainingQuestion.Text)
    End Sub

    <Fact>
    Public Sub SolutionButtonShowsAnswer()
        Seed("Haus,house,1")
        OpenDeck()
        Form.cmbLevel.SelectedIndex = 0
        Form.cmdTrain.PerformClick()
        Form.cmdTrainingSolution.PerformClick()
        ' The solution button fills in the answer, enables Next and disables both Check and
        ' Solution.
        Assert.Equal("house", Form.txtTrainingAnswer.Text)
        Assert.True(Form.cmdTrainingNext.Enabled)
        Assert.False(Form.cmdTrainingCheck.Enabled Or Form.cmdTrainingSolution.Enabled)
    End Sub
End Class
