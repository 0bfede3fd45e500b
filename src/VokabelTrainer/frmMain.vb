' Runs the whole trainer in one window, where panels for the main menu, an open card file, word
' editing, card configuration and training are switched by moving them to the front or toggling
' their visibility. Card and word data go through DB as SQL text, and results come back as strings
' whose rows are split on ";" and whose columns are split on ","; list items keep that "ID,..."
' form so that handlers can read the ID back from the first field. Opening a card sets OpenCard,
' OpenCardName and Direction, which the later card, word, configuration and training handlers
' read. A training round calls Train.Inizialize, then getNextWord until it yields "END", with
' checkSolution or getSolution for each word, and Unload when the round ends or is cancelled.
Namespace VokabelTrainer
Public Class frmMain
    Public DB As New clsDB
    Public Train As New clsTrain
    ''' <summary>
    ''' ID of the open card, parsed from the first field of the chosen "ID,NAME" entry; the word,
    ''' level and configuration queries filter by it.
    ''' </summary>
    Public OpenCard As Integer
    Public OpenCardName As String
    ''' <summary>
    ''' Level being trained, taken from the cmbLevel text; the value minus one indexes Direction.
    ''' </summary>
    Public ActualLevel As Integer
    ''' <summary>
    ''' Position token from field 1 of getNextWord's result, passed back to checkSolution for the
    ''' current word.
    ''' </summary>
    Public TrainPos As Integer
    ''' <summary>
    ''' Total word count, read from field 3 of the first word of a round and reused for the counter
    ''' label until the round ends.
    ''' </summary>
    Public WordCount As Integer
    ''' <summary>
    ''' Mode digits as strings, one per level; opening a card replaces the array with the five
    ''' values read from the LEVEL1_1_MODE to LEVEL1_5_MODE columns.
    ''' </summary>
    Public Direction(6) As String
    ''' <summary>
    ''' ID of the word last selected in the change list; the update statement writes to this ID.
    ''' </summary>
    Public ChageWordsWordID As Integer

    ''' <summary>
    ''' Handles the main menu buttons by sender name; cmdOpen and cmdDelete do nothing while no card
    ''' is chosen.
    ''' </summary>
    Private Sub ButtonClickMainMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click, cmdNew.Click, cmdEnd.Click, cmdDelete.Click
        Select Case sender.Name
            Case "cmdNew"
                pnlNewCard.Visible = True
            Case "cmdEnd"
                End
            Case "cmdOpen" 'Im Falle das eine Kartei geöffnet werden soll
                If cmbCards.Text <> "" Then
                    pnlCardMenu.Location = New Point(12, 12)
                    pnlCardMenu.BringToFront()
                    ' Entries have the form "ID,NAME" from LoadCards, so "7,Englisch" gives the
                    ' name Englisch and OpenCard 7, with the ID text converted to Integer
                    ' implicitly.
                    OpenCardName = cmbCards.Text.Split(",")(1)
                    OpenCard = cmbCards.Text.Split(",")(0)
                    ' The five mode columns come back as one comma-joined row, so Direction(0) to
                    ' Direction(4) hold the modes of levels 1 to 5.
                    Direction = DB.GetData("select LEVEL1_1_MODE,LEVEL1_2_MODE,LEVEL1_3_MODE,LEVEL1_4_MODE,LEVEL1_5_MODE from MAIN where ID=" & CStr(OpenCard)).Split(",")
                    lblKarteiName.Text = OpenCardName
                End If
            Case "cmdDelete"
                If cmbCards.Text <> "" Then
                    'Info Anzeigen
                    Dim Abfrage As DialogResult
                    Dim OpenActualCardID As Integer

                    Abfrage = MessageBox.Show("Willst du die Kartei " & cmbCards.Text & " wirklich löschen?", "Kartei Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Abfrage = Windows.Forms.DialogResult.Yes Then
                        'Loschen, loschen, kill
                        OpenActualCardID = cmbCards.Text.Split(",")(0)
                        ' The card's words are deleted before the card row, so no DATA row is left
                        ' pointing to a card that is already gone.
                        DB.SetData("delete from DATA where KARTEI_ID=" & CStr(OpenActualCardID))
                        DB.SetData("delete from MAIN where ID=" & CStr(OpenActualCardID))
                        MessageBox.Show("Kartei wurde gelöscht", "Kartei Löschen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    'Refresh
                    LoadCards()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Refills the change list with one "ID,DATA_A,DATA_B,LEVEL_W" row per word of the open card;
    ''' the selection handler relies on that field order.
    ''' </summary>
    Private Sub DisplayWords()
        Dim Data() As String
        Dim s As String
        Data = DB.GetData("select ID,DATA_A,DATA_B,LEVEL_W from DATA where KARTEI_ID=" & CStr(OpenCard)).Split(";")

        ' Cleared first, because this runs again after every update and would otherwise add the
        ' words twice.
        lsbChangeWordsList.Items.Clear()


        For Each s In Data
            lsbChangeWordsList.Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' Handles the card menu buttons; each one works on the card set by cmdOpen.
    ''' </summary>
    Private Sub ButtonClickCardMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click, cmdNewWords.Click, cmdTrain.Click, cmdConfig.Click
        Select Case sender.Name
            Case "cmdExit"
                pnlMainMenu.Location = New Point(12, 12)
                pnlMainMenu.BringToFront()
            Case "cmdNewWords"
                If cmbWords.Text = "" Then Exit Sub
                ' The first character of the selected entry picks the action: "1" adds, "2"
                ' changes and "3" removes words; any other text does nothing.
                Select Case cmbWords.Text.Substring(0, 1)
                    Case "1"
                        pnlAddWord.Location = New Point(55, 66)
                        pnlAddWord.Visible = True
                    Case "2"
                        pnlChangeWords.Location = New Point(55, 66)
                        pnlChangeWords.Visible = True
                        'List Füllen
                        DisplayWords()
                    Case "3"
                        'liste zeigen
                        pnlRemoveWords.Location = New Point(55, 66)
                        pnlRemoveWords.Visible = True
                        'List Füllen
                        Dim s As String
                        Dim Data() As String
                        ' Rows have the same "ID,DATA_A,DATA_B,LEVEL_W" form as in DisplayWords,
                        ' so the remove handler can read the ID from field 0.
                        Data = DB.GetData("select ID,DATA_A,DATA_B,LEVEL_W from DATA where KARTEI_ID=" & CStr(OpenCard)).Split(";")
                        For Each s In Data
                            ' Items are added without clearing first; the remove handler empties
                            ' the list when Remove or Cancel closes the panel.
                            clbRemoveWordsList.Items.Add(s, False)
                        Next
                End Select
            Case "cmdTrain"
                If cmbLevel.Text = "" Then Exit Sub
                ' Only the text "0" blocks training; the label is counted again here, since words
                ' may have been added or removed since the level was selected.
                cmbLevel_SelectedIndexChanged(cmbLevel, EventArgs.Empty)
                If lblWordCount.Text = "0" Then
                    MessageBox.Show("In diesem Level sind leider keine Wörter vorhanden.!", "Leer", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ActualLevel = cmbLevel.Text
                ' The level picks its mode, so level 3 uses Direction(2), which holds the
                ' LEVEL1_3_MODE value, converted with CInt.
                Train.Inizialize(ActualLevel, OpenCard, DB, CInt(Direction(ActualLevel - 1)))
                Dim NextWord As String = Train.getNextWord
                Dim SplitString() As String
                ' getNextWord returns "question|position|index|count"; these four fields are read
                ' below.
                SplitString = NextWord.Split("|")
                lblTrainingQuestion.Text = SplitString(0)
                TrainPos = SplitString(1)
                WordCount = SplitString(3)
                ' The index is zero-based, so "Haus|4|0|12" gives the question Haus, TrainPos 4
                ' and the label "1 / 12".
                lblWords.Text = CStr(CDbl(SplitString(2)) + 1) & " / " & CStr(WordCount)
                pnlTrainingMenu.Location = New Point(12, 12)
                pnlTrainingMenu.BringToFront()
                lblKarteiNameTraining.Text = OpenCardName
            Case "cmdConfig"
                ' Each stored mode character is used as the item index, which matches the save
                ' handler only while every item's text starts with its own index digit.
                cmbCardConfig1.SelectedIndex = Direction(0)
                cmbCardConfig2.SelectedIndex = Direction(1)
                cmbCardConfig3.SelectedIndex = Direction(2)
                cmbCardConfig4.SelectedIndex = Direction(3)
                cmbCardConfig5.SelectedIndex = Direction(4)
                pnlCardConfig.Location = New Point(55, 66)
                pnlCardConfig.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Handles the training buttons, which alternate between two states: Check and Solution while a
    ''' question is open, and Next once an answer or the solution is shown.
    ''' </summary>
    Private Sub ButtonClickCardTraining(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrainingCheck.Click, cmdTrainingNext.Click, cmdTrainingExit.Click, cmdTrainingSolution.Click
        Select Case sender.Name
            Case "cmdTrainingCheck"
                ' An empty answer is ignored, and the buttons stay in the question state.
                If txtTrainingAnswer.Text = "" Then Exit Sub
                cmdTrainingCheck.Enabled = False
                cmdTrainingSolution.Enabled = False
                cmdTrainingNext.Enabled = True
                Dim AntwortCorrekt As String
                ' checkSolution returns "OK" for a correct answer and otherwise the correct answer
                ' text, which is appended below the typed answer.
                AntwortCorrekt = Train.checkSolution(txtTrainingAnswer.Text, TrainPos)
                If AntwortCorrekt = "OK" Then
                    txtTrainingAnswer.Text &= vbNewLine & "Richtige Antwort"
                    txtTrainingAnswer.ForeColor = Color.Green
                Else
                    txtTrainingAnswer.Text &= vbNewLine & "Leider ist die Antwort Falsch" & vbNewLine & "Richtige Antwort :" & vbNewLine & AntwortCorrekt
                    txtTrainingAnswer.ForeColor = Color.Red
                End If
            Case "cmdTrainingNext"
                'weiter
                Dim NextWord As String
                Dim SplitString() As String
                NextWord = Train.getNextWord
                SplitString = NextWord.Split("|")
                ' "END" in the first field means the round has no words left; only then is the
                ' round closed.
                If SplitString(0) <> "END" Then
                    lblTrainingQuestion.Text = SplitString(0)
                    TrainPos = SplitString(1)
                    txtTrainingAnswer.Text = ""
                    txtTrainingAnswer.ForeColor = Color.Black
                    ' WordCount stays at the total read when the round started, and only the
                    ' position counter changes.
                    lblWords.Text = CStr(CDbl(SplitString(2)) + 1) & " / " & CStr(WordCount)
                Else
                    MessageBox.Show("Sie haben dieses Level abgeschlossen.", "Abgeschlossen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Unload runs before the panel switch, so the Train state is released before a
                    ' new round can begin.
                    Train.Unload()
                    'Jetzt kann man Eine neue Seite einblenden.
                    pnlCardMenu.Location = New Point(12, 12)
                    pnlCardMenu.BringToFront()
                    txtTrainingAnswer.Text = ""
                    txtTrainingAnswer.ForeColor = Color.Black
                    ' The level is counted again, since the round moved its words.
                    cmbLevel_SelectedIndexChanged(cmbLevel, EventArgs.Empty)
                End If
                ' These run for both branches, so the next question and the next round both start
                ' in the question state.
                cmdTrainingNext.Enabled = False
                cmdTrainingSolution.Enabled = True
                cmdTrainingCheck.Enabled = True
            Case "cmdTrainingExit" 'Kartei Beenden
                Dim Abfrage As DialogResult
                Abfrage = MessageBox.Show("Wollen sie das Training wirklich abbrechen?", "Abbrechen", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Abfrage = Windows.Forms.DialogResult.Yes Then
                    ' Cancelling also calls Unload, so a new round can start cleanly from the card
                    ' menu.
                    Train.Unload()
                    'Jetzt kann man Eine neue Seite einblenden.
                    pnlCardMenu.Location = New Point(12, 12)
                    pnlCardMenu.BringToFront()
                    txtTrainingAnswer.Text = ""
                    txtTrainingAnswer.ForeColor = Color.Black
                    cmbLevel_SelectedIndexChanged(cmbLevel, EventArgs.Empty)
                    ' The next round starts with a question to answer, as after the last word.
                    cmdTrainingNext.Enabled = False
                    cmdTrainingSolution.Enabled = True
                    cmdTrainingCheck.Enabled = True
                End If
            Case "cmdTrainingSolution"
                ' Showing the solution leaves only Next enabled, as checking an answer does.
                cmdTrainingCheck.Enabled = False
                cmdTrainingSolution.Enabled = False
                cmdTrainingNext.Enabled = True
                ' The solution replaces any typed answer in the box.
                txtTrainingAnswer.Text = Train.getSolution
            Case "cmdConfig"
        End Select
    End Sub

    ''' <summary>
    ''' The database is loaded before LoadCards, because the card list is read from it.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DB.LoadDB()
        LoadCards()
    End Sub
    ''' <summary>
    ''' Fills the card list with "ID,NAME" entries; cmdOpen and cmdDelete take the ID from the first
    ''' field.
    ''' </summary>
    Private Sub LoadCards()
        Dim Data() As String
        Dim s As String
        ' Rows are separated by ";" and columns by ",", as in the other queries.
        Data = DB.GetData("select ID,NAME from MAIN").Split(";")


        ' Cleared first, since this runs again after each create or delete.
        cmbCards.Items.Clear()
        For Each s In Data
            cmbCards.Items.Add(s)
        Next
    End Sub
    ''' <summary>
    ''' Shows a hint for the hovered button in the label of that button's panel: lblDescriptionMain,
    ''' lblDescriptionCard or lblTrainingInfo.
    ''' </summary>
    Private Sub Button_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseEnter, cmdNewWords.MouseEnter, cmdTrain.MouseEnter, cmdConfig.MouseEnter, cmdEnd.MouseEnter, cmdNew.MouseEnter, cmdOpen.MouseEnter, cmdDelete.MouseEnter, cmdTrainingNext.MouseEnter, cmdTrainingCheck.MouseEnter, cmdTrainingSolution.MouseEnter, cmdTrainingExit.MouseEnter
        Select Case sender.Name
            Case "cmdExit"
                lblDescriptionCard.Text = "Schliessen der Kartei und zurückkehren zum Menu."
            Case "cmdNewWords"
                lblDescriptionCard.Text = "Wörter korrigieren oder Löschen. Neue Wörter oder Wörterlisten hinzufügen."
            Case "cmdTrain"
                lblDescriptionCard.Text = "Gewähltes Kartei Level trainieren."
            Case "cmdConfig"
                lblDescriptionCard.Text = "Kartei konfigurieren."
            Case "cmdNew"
                lblDescriptionMain.Text = "Neue Kartei erstellen."
            Case "cmdEnd"
                lblDescriptionMain.Text = "Programm Verlassen."
            Case "cmdOpen"
                lblDescriptionMain.Text = "Kartei öffnen und damit Arbeiten."
            Case "cmdProperties"
                lblDescriptionMain.Text = "Software Konfigurieren."
            Case "cmdTrainingNext"
                lblTrainingInfo.Text = "Weiter zur nächsten Frage"
            Case "cmdTrainingCheck"
                lblTrainingInfo.Text = "Antwort überprüfen"
            Case "cmdTrainingSolution"
                lblTrainingInfo.Text = "Lösung für die Frage anzeigen."
            Case "cmdTrainingExit"
                lblTrainingInfo.Text = "Training Beenden und ein anderes mal weiterfahren."
        End Select
    End Sub
    'Hier wird der Text entfernt
    Private Sub Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.MouseLeave, cmdNewWords.MouseLeave, cmdTrain.MouseLeave, cmdConfig.MouseLeave, cmdEnd.MouseLeave, cmdNew.MouseLeave, cmdOpen.MouseLeave, cmdDelete.MouseLeave, cmdTrainingNext.MouseLeave, cmdTrainingCheck.MouseLeave, cmdTrainingSolution.MouseLeave, cmdTrainingExit.MouseLeave
        ' All three labels are cleared, since the leave handler does not know which panel set a
        ' hint.
        lblDescriptionCard.Text = ""
        lblDescriptionMain.Text = ""
        lblTrainingInfo.Text = ""
    End Sub

    ''' <summary>
    ''' Counts the open card's words at the chosen level; cmdTrain and the end or cancel of a round
    ''' also call it directly, so the count stays current after words move.
    ''' </summary>
    Private Sub cmbLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLevel.SelectedIndexChanged
        Dim Data As String
        Dim AnzahlWörter As Integer

        ' The level text is joined into the query as a number, so it is used exactly as shown in
        ' the list.
        Data = DB.GetData("select ID from DATA where KARTEI_ID=" & CStr(OpenCard) & " and LEVEL_W=" & cmbLevel.Text)
        ' GetData joins the IDs with ";" and adds none at the end, so "3;5;8" splits into three
        ' pieces and shows 3; an empty result means no words.
        AnzahlWörter = If(Data = "", 0, Data.Split(";").GetUpperBound(0) + 1)
        lblWordCount.Text = CStr(AnzahlWörter)
    End Sub

    ''' <summary>
    ''' Handles the new card panel; both buttons close it and empty its text boxes.
    ''' </summary>
    Private Sub ButtonClickNewCard(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCardCancle.Click, cmdNewCardCreate.Click
        Select Case sender.name
            Case "cmdNewCardCancle"
                pnlNewCard.Visible = False
                txtNewCardName.Text = ""
                txtNewCardDescription.Text = ""
            Case "cmdNewCardCreate"
                ' Single quotes are doubled so that text such as l'eau stays inside the SQL string
                ' literal.
                DB.SetData("insert into MAIN (NAME,DESCRIPTION) values('" & Replace(txtNewCardName.Text, "'", "''") & "','" & Replace(txtNewCardDescription.Text, "'", "''") & "')")
                MessageBox.Show("Neue Kartei " & txtNewCardName.Text & " wurde erstellt!", "Neu Kartei erstellen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                pnlNewCard.Visible = False
                txtNewCardName.Text = ""
                txtNewCardDescription.Text = ""
                ' The list is reloaded so the new card can be opened at once.
                LoadCards()
        End Select
    End Sub
    ''' <summary>
    ''' FileName is reset first, so a cancelled dialog leaves "" and the path box keeps its old
    ''' text.
    ''' </summary>
    Private Sub cmdAddWordsSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddWordsSearch.Click
        ofd.FileName = ""
        ofd.Filter = "Text Dateien (*.txt)|*.txt"
        ofd.ShowDialog()
        If ofd.FileName <> "" Then txtAddWordsPath.Text = ofd.FileName
    End Sub

    ''' <summary>
    ''' List mode enables the file path and browse button and disables the single word boxes.
    ''' </summary>
    Private Sub rdbList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbList.CheckedChanged
        txtAddWordsPath.Enabled = True
        cmdAddWordsSearch.Enabled = True
        txtAddWordsQuestion.Enabled = False
        txtAddWordsAnswer.Enabled = False
    End Sub

    ''' <summary>
    ''' Single word mode enables the question and answer boxes and disables the file controls.
    ''' </summary>
    Private Sub rdbWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbWord.CheckedChanged
        txtAddWordsPath.Enabled = False
        cmdAddWordsSearch.Enabled = False
        txtAddWordsQuestion.Enabled = True
        txtAddWordsAnswer.Enabled = True
    End Sub

    ''' <summary>
    ''' Adds words to the open card, from a file if rdbList is checked and otherwise as one question
    ''' and answer pair.
    ''' </summary>
    Private Sub ButtonClickAddWords(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddWordsCancle.Click, cmdAddWordsAdd.Click
        Select Case sender.name
            Case "cmdAddWordsCancle"
                pnlAddWord.Visible = False
                txtAddWordsPath.Text = ""
                txtAddWordsQuestion.Text = ""
                txtAddWordsAnswer.Text = ""
            Case "cmdAddWordsAdd"
                If rdbList.Checked = True Then
                    If txtAddWordsPath.Text <> "" Then
                        ' cmd einzene Liste
                        InsertListToDB(txtAddWordsPath.Text)
                        pnlAddWord.Visible = False
                        txtAddWordsPath.Text = ""
                        txtAddWordsQuestion.Text = ""
                        txtAddWordsAnswer.Text = ""
                        MessageBox.Show("Wörter wurden eingefügt")
                    Else
                        MessageBox.Show("Du hast keine Datei angegeben", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else ' Einzelwörter
                    ' Both fields are required; And checks both values, without short-circuiting.
                    If txtAddWordsQuestion.Text <> "" And txtAddWordsAnswer.Text <> "" Then
                        ' New words always start at level 1, as the words read from a list do.
                        DB.SetData("insert into DATA (KARTEI_ID,DATA_A,DATA_B,LEVEL_W) values (" & CStr(OpenCard) & ",'" & Replace(txtAddWordsQuestion.Text, "'", "''") & "','" & Replace(txtAddWordsAnswer.Text, "'", "''") & "',1)")
                        pnlAddWord.Visible = False
                        txtAddWordsPath.Text = ""
                        txtAddWordsQuestion.Text = ""
                        txtAddWordsAnswer.Text = ""
                        MessageBox.Show("Wort wurden eingefügt!")
                    Else
                        MessageBox.Show("Du hast nicht beide Felder ausgefüllt!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reads the text file line by line through the fixed file number 1 and inserts each valid line
    ''' as a level 1 word of the open card.
    ''' </summary>
    Private Sub InsertListToDB(ByVal Path As String)
        Dim StringArray() As String
        ' The file stays open for the whole loop; the Finally block below closes it.
        FileOpen(1, Path, OpenMode.Input, OpenAccess.Read)
        Try
            Do While EOF(1) = False
                ' Each line must hold question and answer separated by ";"; fields after the second
                ' are ignored, and a line without ";", such as an empty one, is skipped.
                StringArray = LineInput(1).Split(";")
                ' For example, "Hund;dog" inserts Hund as the question and dog as the answer, with
                ' quotes doubled as in the single word insert.
                If StringArray.GetUpperBound(0) > 0 Then DB.SetData("insert into DATA (KARTEI_ID,DATA_A,DATA_B,LEVEL_W) values (" & CStr(OpenCard) & ",'" & Replace(StringArray(0), "'", "''") & "','" & Replace(StringArray(1), "'", "''") & "',1)")
            Loop
        Finally
            ' Closed on an error too, so the fixed file number is free for the next list.
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the checked words after a confirmation, or closes the panel on Cancel.
    ''' </summary>
    Private Sub ButtonClickRemoveWords(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveWordsRemove.Click, cmdRemoveWordsCancle.Click
        Dim Abfrage As DialogResult
        Select Case sender.name
            Case "cmdRemoveWordsRemove" ' Anzeigen und Löschen.
                Abfrage = MessageBox.Show("Bist du sicher das du die Wörter Löschen möchtest?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Abfrage = Windows.Forms.DialogResult.Yes Then
                    Dim item As Object
                    For Each item In clbRemoveWordsList.CheckedItems
                        ' Each item is an "ID,DATA_A,DATA_B,LEVEL_W" string, so "12,Hund,dog,1"
                        ' deletes the word with ID 12.
                        DB.SetData("delete from DATA where ID=" & item.split(",")(0))
                    Next
                    MessageBox.Show("Wörter wurden Gelöscht!", "Löschen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    pnlRemoveWords.Visible = False
                    ' Cleared so the next time the panel opens, it is filled again from the
                    ' database without duplicates.
                    clbRemoveWordsList.Items.Clear()
                End If

            Case "cmdRemoveWordsCancle"
                pnlRemoveWords.Visible = False
                clbRemoveWordsList.Items.Clear()
        End Select
    End Sub

    ''' <summary>
    ''' Saves an edited question and answer for the selected word, or closes the change panel.
    ''' </summary>
    Private Sub ButtonClickChangeWords(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeWordsEnd.Click, cmdChangeWordsChange.Click
        Select Case sender.name
            Case "cmdChangeWordsEnd"
                pnlChangeWords.Visible = False
                txtChangeWordsQuestion.Text = ""
                txtChangeWordsAnswer.Text = ""
                lsbChangeWordsList.Items.Clear()
            Case "cmdChangeWordsChange"
                ' Both fields must be filled; an empty one leaves the word unchanged.
                If txtChangeWordsQuestion.Text = "" Then Exit Sub
                If txtChangeWordsAnswer.Text = "" Then Exit Sub
                ' The row written is the one last selected in the list, held in ChageWordsWordID.
                DB.SetData("update DATA set DATA_A='" & Replace(txtChangeWordsQuestion.Text, "'", "''") & "',DATA_B='" & Replace(txtChangeWordsAnswer.Text, "'", "''") & "' where ID=" & CStr(ChageWordsWordID))
                ' The list is reloaded so it shows the stored text.
                DisplayWords()

        End Select
    End Sub

    ''' <summary>
    ''' Loads the selected word into the edit boxes and remembers its ID for the update.
    ''' </summary>
    Private Sub lsbChangeWordsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsbChangeWordsList.SelectedIndexChanged
        Dim Values() As String
        ' Clearing or refilling the list can leave no selection, and this guard then keeps the
        ' boxes and the ID as they were.
        If lsbChangeWordsList.SelectedItem Is Nothing Then Exit Sub
        ' For example, "12,Hund,dog,1" sets the ID to 12, the question to Hund and the answer to
        ' dog.
        Values = lsbChangeWordsList.SelectedItem.split(",")
        ChageWordsWordID = Values(0)
        txtChangeWordsQuestion.Text = Values(1)
        txtChangeWordsAnswer.Text = Values(2)
    End Sub

    Private Sub cmbCardConfig3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCardConfig3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Saves or discards the per-level mode settings of the open card.
    ''' </summary>
    Private Sub ButtonClickCardConfig(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCardConfigSave.Click, cmdCardConfigCancle.Click
        Select Case sender.name
            Case "cmdCardConfigSave"
                ' The first character of each combo text becomes the level's mode digit.
                Direction(0) = cmbCardConfig1.Text.Substring(0, 1)
                Direction(1) = cmbCardConfig2.Text.Substring(0, 1)
                Direction(2) = cmbCardConfig3.Text.Substring(0, 1)
                Direction(3) = cmbCardConfig4.Text.Substring(0, 1)
                Direction(4) = cmbCardConfig5.Text.Substring(0, 1)
                ' The modes are written to the card's MAIN row, and Direction is updated in memory
                ' too, so the next training round uses them without reopening the card.
                DB.SetData("update MAIN set LEVEL1_1_MODE='" & Direction(0) & "',LEVEL1_2_MODE='" & Direction(1) & "',LEVEL1_3_MODE='" & Direction(2) & "',LEVEL1_4_MODE='" & Direction(3) & "',LEVEL1_5_MODE='" & Direction(4) & "' where ID=" & CStr(OpenCard))
                MessageBox.Show("Einstellungen wurden Geändert.", "Einstellungen ändern", MessageBoxButtons.OK, MessageBoxIcon.Information)
                pnlCardConfig.Visible = False
            Case "cmdCardConfigCancle"
                pnlCardConfig.Visible = False
        End Select
    End Sub
End Class
End Namespace
