Namespace VokabelTrainer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlMainMenu = New System.Windows.Forms.Panel
        Me.pnlNewCard = New System.Windows.Forms.Panel
        Me.cmdNewCardCreate = New System.Windows.Forms.Button
        Me.cmdNewCardCancle = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNewCardDescription = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNewCardName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblDescriptionMain = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbCards = New System.Windows.Forms.ComboBox
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.pnlCardMenu = New System.Windows.Forms.Panel
        Me.pnlCardConfig = New System.Windows.Forms.Panel
        Me.cmdCardConfigSave = New System.Windows.Forms.Button
        Me.cmdCardConfigCancle = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmbCardConfig5 = New System.Windows.Forms.ComboBox
        Me.cmbCardConfig1 = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmbCardConfig4 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmbCardConfig2 = New System.Windows.Forms.ComboBox
        Me.cmbCardConfig3 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.pnlChangeWords = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtChangeWordsAnswer = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtChangeWordsQuestion = New System.Windows.Forms.TextBox
        Me.lsbChangeWordsList = New System.Windows.Forms.ListBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmdChangeWordsChange = New System.Windows.Forms.Button
        Me.cmdChangeWordsEnd = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.pnlRemoveWords = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.clbRemoveWordsList = New System.Windows.Forms.CheckedListBox
        Me.cmdRemoveWordsRemove = New System.Windows.Forms.Button
        Me.cmdRemoveWordsCancle = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.pnlAddWord = New System.Windows.Forms.Panel
        Me.rdbWord = New System.Windows.Forms.RadioButton
        Me.rdbList = New System.Windows.Forms.RadioButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtAddWordsAnswer = New System.Windows.Forms.TextBox
        Me.cmdAddWordsSearch = New System.Windows.Forms.Button
        Me.cmdAddWordsAdd = New System.Windows.Forms.Button
        Me.cmdAddWordsCancle = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtAddWordsQuestion = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtAddWordsPath = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblWordCount = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbWords = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbLevel = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblDescriptionCard = New System.Windows.Forms.Label
        Me.lblKarteiName = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdNewWords = New System.Windows.Forms.Button
        Me.cmdConfig = New System.Windows.Forms.Button
        Me.cmdTrain = New System.Windows.Forms.Button
        Me.pnlTrainingMenu = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblWords = New System.Windows.Forms.Label
        Me.txtTrainingAnswer = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblTrainingQuestion = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblTrainingInfo = New System.Windows.Forms.Label
        Me.lblKarteiNameTraining = New System.Windows.Forms.Label
        Me.cmdTrainingExit = New System.Windows.Forms.Button
        Me.cmdTrainingNext = New System.Windows.Forms.Button
        Me.cmdTrainingSolution = New System.Windows.Forms.Button
        Me.cmdTrainingCheck = New System.Windows.Forms.Button
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.pnlMainMenu.SuspendLayout()
        Me.pnlNewCard.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlCardMenu.SuspendLayout()
        Me.pnlCardConfig.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnlChangeWords.SuspendLayout()
        Me.pnlRemoveWords.SuspendLayout()
        Me.pnlAddWord.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlTrainingMenu.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMainMenu
        '
        Me.pnlMainMenu.BackColor = System.Drawing.Color.Transparent
        Me.pnlMainMenu.Controls.Add(Me.pnlNewCard)
        Me.pnlMainMenu.Controls.Add(Me.Label5)
        Me.pnlMainMenu.Controls.Add(Me.GroupBox1)
        Me.pnlMainMenu.Controls.Add(Me.Label2)
        Me.pnlMainMenu.Controls.Add(Me.Label1)
        Me.pnlMainMenu.Controls.Add(Me.cmbCards)
        Me.pnlMainMenu.Controls.Add(Me.cmdEnd)
        Me.pnlMainMenu.Controls.Add(Me.cmdDelete)
        Me.pnlMainMenu.Controls.Add(Me.cmdOpen)
        Me.pnlMainMenu.Controls.Add(Me.cmdNew)
        Me.pnlMainMenu.Location = New System.Drawing.Point(12, 12)
        Me.pnlMainMenu.Name = "pnlMainMenu"
        Me.pnlMainMenu.Size = New System.Drawing.Size(480, 432)
        Me.pnlMainMenu.TabIndex = 0
        '
        'pnlNewCard
        '
        Me.pnlNewCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNewCard.Controls.Add(Me.cmdNewCardCreate)
        Me.pnlNewCard.Controls.Add(Me.cmdNewCardCancle)
        Me.pnlNewCard.Controls.Add(Me.Label15)
        Me.pnlNewCard.Controls.Add(Me.txtNewCardDescription)
        Me.pnlNewCard.Controls.Add(Me.Label13)
        Me.pnlNewCard.Controls.Add(Me.txtNewCardName)
        Me.pnlNewCard.Controls.Add(Me.Label10)
        Me.pnlNewCard.Location = New System.Drawing.Point(62, 65)
        Me.pnlNewCard.Name = "pnlNewCard"
        Me.pnlNewCard.Size = New System.Drawing.Size(371, 301)
        Me.pnlNewCard.TabIndex = 11
        Me.pnlNewCard.Visible = False
        '
        'cmdNewCardCreate
        '
        Me.cmdNewCardCreate.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewCardCreate.Location = New System.Drawing.Point(162, 245)
        Me.cmdNewCardCreate.Name = "cmdNewCardCreate"
        Me.cmdNewCardCreate.Size = New System.Drawing.Size(88, 29)
        Me.cmdNewCardCreate.TabIndex = 6
        Me.cmdNewCardCreate.Text = "Erstellen"
        '
        'cmdNewCardCancle
        '
        Me.cmdNewCardCancle.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewCardCancle.Location = New System.Drawing.Point(256, 245)
        Me.cmdNewCardCancle.Name = "cmdNewCardCancle"
        Me.cmdNewCardCancle.Size = New System.Drawing.Size(88, 29)
        Me.cmdNewCardCancle.TabIndex = 5
        Me.cmdNewCardCancle.Text = "Abbrechen"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(20, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Beschreibung :"
        '
        'txtNewCardDescription
        '
        Me.txtNewCardDescription.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewCardDescription.Location = New System.Drawing.Point(23, 149)
        Me.txtNewCardDescription.Multiline = True
        Me.txtNewCardDescription.Name = "txtNewCardDescription"
        Me.txtNewCardDescription.Size = New System.Drawing.Size(321, 74)
        Me.txtNewCardDescription.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(20, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Name :"
        '
        'txtNewCardName
        '
        Me.txtNewCardName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewCardName.Location = New System.Drawing.Point(23, 97)
        Me.txtNewCardName.Name = "txtNewCardName"
        Me.txtNewCardName.Size = New System.Drawing.Size(180, 21)
        Me.txtNewCardName.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label10.Location = New System.Drawing.Point(19, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(145, 19)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Neu Kartei erstellen"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(13, 376)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 31)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Design and Development by M.Solvenor 2007"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblDescriptionMain)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(333, 185)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(139, 117)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Info"
        '
        'lblDescriptionMain
        '
        Me.lblDescriptionMain.ForeColor = System.Drawing.Color.Navy
        Me.lblDescriptionMain.Location = New System.Drawing.Point(6, 23)
        Me.lblDescriptionMain.Name = "lblDescriptionMain"
        Me.lblDescriptionMain.Size = New System.Drawing.Size(127, 78)
        Me.lblDescriptionMain.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(16, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(456, 48)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Willkommen"
        Me.Label2.UseCompatibleTextRendering = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(127, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Kartei :"
        '
        'cmbCards
        '
        Me.cmbCards.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCards.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCards.Location = New System.Drawing.Point(130, 133)
        Me.cmbCards.Name = "cmbCards"
        Me.cmbCards.Size = New System.Drawing.Size(181, 21)
        Me.cmbCards.TabIndex = 4
        '
        'cmdEnd
        '
        Me.cmdEnd.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnd.Location = New System.Drawing.Point(384, 376)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(88, 48)
        Me.cmdEnd.TabIndex = 3
        Me.cmdEnd.Text = "Beenden"
        '
        'cmdDelete
        '
        Me.cmdDelete.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(333, 117)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(88, 48)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.Text = "Kartei Löschen"
        '
        'cmdOpen
        '
        Me.cmdOpen.BackColor = System.Drawing.Color.Transparent
        Me.cmdOpen.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpen.Location = New System.Drawing.Point(16, 117)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(88, 48)
        Me.cmdOpen.TabIndex = 0
        Me.cmdOpen.Text = "Kartei Öffnen"
        Me.cmdOpen.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.Location = New System.Drawing.Point(16, 185)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(88, 48)
        Me.cmdNew.TabIndex = 1
        Me.cmdNew.Text = "Neue kartei"
        '
        'pnlCardMenu
        '
        Me.pnlCardMenu.BackColor = System.Drawing.Color.Transparent
        Me.pnlCardMenu.Controls.Add(Me.pnlCardConfig)
        Me.pnlCardMenu.Controls.Add(Me.pnlChangeWords)
        Me.pnlCardMenu.Controls.Add(Me.pnlRemoveWords)
        Me.pnlCardMenu.Controls.Add(Me.pnlAddWord)
        Me.pnlCardMenu.Controls.Add(Me.Label12)
        Me.pnlCardMenu.Controls.Add(Me.lblWordCount)
        Me.pnlCardMenu.Controls.Add(Me.Label7)
        Me.pnlCardMenu.Controls.Add(Me.Label6)
        Me.pnlCardMenu.Controls.Add(Me.cmbWords)
        Me.pnlCardMenu.Controls.Add(Me.Label4)
        Me.pnlCardMenu.Controls.Add(Me.cmbLevel)
        Me.pnlCardMenu.Controls.Add(Me.Label3)
        Me.pnlCardMenu.Controls.Add(Me.GroupBox2)
        Me.pnlCardMenu.Controls.Add(Me.lblKarteiName)
        Me.pnlCardMenu.Controls.Add(Me.cmdExit)
        Me.pnlCardMenu.Controls.Add(Me.cmdNewWords)
        Me.pnlCardMenu.Controls.Add(Me.cmdConfig)
        Me.pnlCardMenu.Controls.Add(Me.cmdTrain)
        Me.pnlCardMenu.Location = New System.Drawing.Point(520, 12)
        Me.pnlCardMenu.Name = "pnlCardMenu"
        Me.pnlCardMenu.Size = New System.Drawing.Size(480, 432)
        Me.pnlCardMenu.TabIndex = 1
        '
        'pnlCardConfig
        '
        Me.pnlCardConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCardConfig.Controls.Add(Me.cmdCardConfigSave)
        Me.pnlCardConfig.Controls.Add(Me.cmdCardConfigCancle)
        Me.pnlCardConfig.Controls.Add(Me.Label29)
        Me.pnlCardConfig.Controls.Add(Me.GroupBox5)
        Me.pnlCardConfig.Location = New System.Drawing.Point(44, 57)
        Me.pnlCardConfig.Name = "pnlCardConfig"
        Me.pnlCardConfig.Size = New System.Drawing.Size(371, 301)
        Me.pnlCardConfig.TabIndex = 20
        Me.pnlCardConfig.Visible = False
        '
        'cmdCardConfigSave
        '
        Me.cmdCardConfigSave.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCardConfigSave.Location = New System.Drawing.Point(162, 245)
        Me.cmdCardConfigSave.Name = "cmdCardConfigSave"
        Me.cmdCardConfigSave.Size = New System.Drawing.Size(88, 29)
        Me.cmdCardConfigSave.TabIndex = 6
        Me.cmdCardConfigSave.Text = "Speichern"
        '
        'cmdCardConfigCancle
        '
        Me.cmdCardConfigCancle.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCardConfigCancle.Location = New System.Drawing.Point(256, 245)
        Me.cmdCardConfigCancle.Name = "cmdCardConfigCancle"
        Me.cmdCardConfigCancle.Size = New System.Drawing.Size(88, 29)
        Me.cmdCardConfigCancle.TabIndex = 5
        Me.cmdCardConfigCancle.Text = "Abbrechen"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label29.Location = New System.Drawing.Point(19, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(148, 19)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Kartei Konfigurieren"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbCardConfig5)
        Me.GroupBox5.Controls.Add(Me.cmbCardConfig1)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.cmbCardConfig4)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.cmbCardConfig2)
        Me.GroupBox5.Controls.Add(Me.cmbCardConfig3)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Location = New System.Drawing.Point(23, 49)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(321, 187)
        Me.GroupBox5.TabIndex = 18
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Einstellung : Frage / Antwort"
        '
        'cmbCardConfig5
        '
        Me.cmbCardConfig5.FormattingEnabled = True
        Me.cmbCardConfig5.Items.AddRange(New Object() {"0 - DATA_A / DATA_B", "1 - DATA_B / DATA_A", "2 - Zufällig"})
        Me.cmbCardConfig5.Location = New System.Drawing.Point(175, 90)
        Me.cmbCardConfig5.Name = "cmbCardConfig5"
        Me.cmbCardConfig5.Size = New System.Drawing.Size(135, 21)
        Me.cmbCardConfig5.TabIndex = 17
        '
        'cmbCardConfig1
        '
        Me.cmbCardConfig1.FormattingEnabled = True
        Me.cmbCardConfig1.Items.AddRange(New Object() {"0 - DATA_A / DATA_B", "1 - DATA_B / DATA_A", "2 - Zufällig"})
        Me.cmbCardConfig1.Location = New System.Drawing.Point(18, 42)
        Me.cmbCardConfig1.Name = "cmbCardConfig1"
        Me.cmbCardConfig1.Size = New System.Drawing.Size(135, 21)
        Me.cmbCardConfig1.TabIndex = 9
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(172, 74)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 13)
        Me.Label31.TabIndex = 16
        Me.Label31.Text = "Level 5 :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(15, 26)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Level 1 :"
        '
        'cmbCardConfig4
        '
        Me.cmbCardConfig4.FormattingEnabled = True
        Me.cmbCardConfig4.Items.AddRange(New Object() {"0 - DATA_A / DATA_B", "1 - DATA_B / DATA_A", "2 - Zufällig"})
        Me.cmbCardConfig4.Location = New System.Drawing.Point(175, 42)
        Me.cmbCardConfig4.Name = "cmbCardConfig4"
        Me.cmbCardConfig4.Size = New System.Drawing.Size(135, 21)
        Me.cmbCardConfig4.TabIndex = 15
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(15, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 13)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "Level 2 :"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(172, 26)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 13)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "Level 4 :"
        '
        'cmbCardConfig2
        '
        Me.cmbCardConfig2.FormattingEnabled = True
        Me.cmbCardConfig2.Items.AddRange(New Object() {"0 - DATA_A / DATA_B", "1 - DATA_B / DATA_A", "2 - Zufällig"})
        Me.cmbCardConfig2.Location = New System.Drawing.Point(18, 90)
        Me.cmbCardConfig2.Name = "cmbCardConfig2"
        Me.cmbCardConfig2.Size = New System.Drawing.Size(135, 21)
        Me.cmbCardConfig2.TabIndex = 11
        '
        'cmbCardConfig3
        '
        Me.cmbCardConfig3.FormattingEnabled = True
        Me.cmbCardConfig3.Items.AddRange(New Object() {"0 - DATA_A / DATA_B", "1 - DATA_B / DATA_A", "2 - Zufällig"})
        Me.cmbCardConfig3.Location = New System.Drawing.Point(18, 139)
        Me.cmbCardConfig3.Name = "cmbCardConfig3"
        Me.cmbCardConfig3.Size = New System.Drawing.Size(135, 21)
        Me.cmbCardConfig3.TabIndex = 13
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(15, 123)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 13)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "Level 3 :"
        '
        'pnlChangeWords
        '
        Me.pnlChangeWords.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlChangeWords.Controls.Add(Me.Label25)
        Me.pnlChangeWords.Controls.Add(Me.txtChangeWordsAnswer)
        Me.pnlChangeWords.Controls.Add(Me.Label24)
        Me.pnlChangeWords.Controls.Add(Me.txtChangeWordsQuestion)
        Me.pnlChangeWords.Controls.Add(Me.lsbChangeWordsList)
        Me.pnlChangeWords.Controls.Add(Me.Label21)
        Me.pnlChangeWords.Controls.Add(Me.cmdChangeWordsChange)
        Me.pnlChangeWords.Controls.Add(Me.cmdChangeWordsEnd)
        Me.pnlChangeWords.Controls.Add(Me.Label22)
        Me.pnlChangeWords.Location = New System.Drawing.Point(319, 50)
        Me.pnlChangeWords.Name = "pnlChangeWords"
        Me.pnlChangeWords.Size = New System.Drawing.Size(371, 301)
        Me.pnlChangeWords.TabIndex = 19
        Me.pnlChangeWords.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(217, 110)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(50, 13)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "Antwort :"
        '
        'txtChangeWordsAnswer
        '
        Me.txtChangeWordsAnswer.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChangeWordsAnswer.Location = New System.Drawing.Point(220, 126)
        Me.txtChangeWordsAnswer.Multiline = True
        Me.txtChangeWordsAnswer.Name = "txtChangeWordsAnswer"
        Me.txtChangeWordsAnswer.Size = New System.Drawing.Size(124, 50)
        Me.txtChangeWordsAnswer.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(217, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "Frage :"
        '
        'txtChangeWordsQuestion
        '
        Me.txtChangeWordsQuestion.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChangeWordsQuestion.Location = New System.Drawing.Point(220, 56)
        Me.txtChangeWordsQuestion.Multiline = True
        Me.txtChangeWordsQuestion.Name = "txtChangeWordsQuestion"
        Me.txtChangeWordsQuestion.Size = New System.Drawing.Size(124, 50)
        Me.txtChangeWordsQuestion.TabIndex = 10
        '
        'lsbChangeWordsList
        '
        Me.lsbChangeWordsList.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsbChangeWordsList.FormattingEnabled = True
        Me.lsbChangeWordsList.Location = New System.Drawing.Point(23, 56)
        Me.lsbChangeWordsList.Name = "lsbChangeWordsList"
        Me.lsbChangeWordsList.Size = New System.Drawing.Size(188, 173)
        Me.lsbChangeWordsList.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(20, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Wörter :"
        '
        'cmdChangeWordsChange
        '
        Me.cmdChangeWordsChange.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChangeWordsChange.Location = New System.Drawing.Point(256, 182)
        Me.cmdChangeWordsChange.Name = "cmdChangeWordsChange"
        Me.cmdChangeWordsChange.Size = New System.Drawing.Size(88, 29)
        Me.cmdChangeWordsChange.TabIndex = 6
        Me.cmdChangeWordsChange.Text = "Ändern"
        '
        'cmdChangeWordsEnd
        '
        Me.cmdChangeWordsEnd.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChangeWordsEnd.Location = New System.Drawing.Point(256, 245)
        Me.cmdChangeWordsEnd.Name = "cmdChangeWordsEnd"
        Me.cmdChangeWordsEnd.Size = New System.Drawing.Size(88, 29)
        Me.cmdChangeWordsEnd.TabIndex = 5
        Me.cmdChangeWordsEnd.Text = "Beenden"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label22.Location = New System.Drawing.Point(19, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(113, 19)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Wörter Ändern"
        '
        'pnlRemoveWords
        '
        Me.pnlRemoveWords.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRemoveWords.Controls.Add(Me.Label20)
        Me.pnlRemoveWords.Controls.Add(Me.clbRemoveWordsList)
        Me.pnlRemoveWords.Controls.Add(Me.cmdRemoveWordsRemove)
        Me.pnlRemoveWords.Controls.Add(Me.cmdRemoveWordsCancle)
        Me.pnlRemoveWords.Controls.Add(Me.Label23)
        Me.pnlRemoveWords.Location = New System.Drawing.Point(384, 9)
        Me.pnlRemoveWords.Name = "pnlRemoveWords"
        Me.pnlRemoveWords.Size = New System.Drawing.Size(371, 301)
        Me.pnlRemoveWords.TabIndex = 18
        Me.pnlRemoveWords.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(20, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(97, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Wörter Markieren :"
        '
        'clbRemoveWordsList
        '
        Me.clbRemoveWordsList.FormattingEnabled = True
        Me.clbRemoveWordsList.Location = New System.Drawing.Point(23, 58)
        Me.clbRemoveWordsList.MultiColumn = True
        Me.clbRemoveWordsList.Name = "clbRemoveWordsList"
        Me.clbRemoveWordsList.Size = New System.Drawing.Size(321, 169)
        Me.clbRemoveWordsList.TabIndex = 7
        '
        'cmdRemoveWordsRemove
        '
        Me.cmdRemoveWordsRemove.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveWordsRemove.Location = New System.Drawing.Point(162, 245)
        Me.cmdRemoveWordsRemove.Name = "cmdRemoveWordsRemove"
        Me.cmdRemoveWordsRemove.Size = New System.Drawing.Size(88, 29)
        Me.cmdRemoveWordsRemove.TabIndex = 6
        Me.cmdRemoveWordsRemove.Text = "Löschen"
        '
        'cmdRemoveWordsCancle
        '
        Me.cmdRemoveWordsCancle.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoveWordsCancle.Location = New System.Drawing.Point(256, 245)
        Me.cmdRemoveWordsCancle.Name = "cmdRemoveWordsCancle"
        Me.cmdRemoveWordsCancle.Size = New System.Drawing.Size(88, 29)
        Me.cmdRemoveWordsCancle.TabIndex = 5
        Me.cmdRemoveWordsCancle.Text = "Abbrechen"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label23.Location = New System.Drawing.Point(19, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(117, 19)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Wörter Löschen"
        '
        'pnlAddWord
        '
        Me.pnlAddWord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAddWord.Controls.Add(Me.rdbWord)
        Me.pnlAddWord.Controls.Add(Me.rdbList)
        Me.pnlAddWord.Controls.Add(Me.Label19)
        Me.pnlAddWord.Controls.Add(Me.txtAddWordsAnswer)
        Me.pnlAddWord.Controls.Add(Me.cmdAddWordsSearch)
        Me.pnlAddWord.Controls.Add(Me.cmdAddWordsAdd)
        Me.pnlAddWord.Controls.Add(Me.cmdAddWordsCancle)
        Me.pnlAddWord.Controls.Add(Me.Label16)
        Me.pnlAddWord.Controls.Add(Me.txtAddWordsQuestion)
        Me.pnlAddWord.Controls.Add(Me.Label17)
        Me.pnlAddWord.Controls.Add(Me.txtAddWordsPath)
        Me.pnlAddWord.Controls.Add(Me.Label18)
        Me.pnlAddWord.Location = New System.Drawing.Point(224, 331)
        Me.pnlAddWord.Name = "pnlAddWord"
        Me.pnlAddWord.Size = New System.Drawing.Size(371, 301)
        Me.pnlAddWord.TabIndex = 17
        Me.pnlAddWord.Visible = False
        '
        'rdbWord
        '
        Me.rdbWord.AutoSize = True
        Me.rdbWord.Checked = True
        Me.rdbWord.Location = New System.Drawing.Point(6, 114)
        Me.rdbWord.Name = "rdbWord"
        Me.rdbWord.Size = New System.Drawing.Size(48, 17)
        Me.rdbWord.TabIndex = 11
        Me.rdbWord.TabStop = True
        Me.rdbWord.Text = "Wort"
        Me.rdbWord.UseVisualStyleBackColor = True
        '
        'rdbList
        '
        Me.rdbList.AutoSize = True
        Me.rdbList.Location = New System.Drawing.Point(6, 64)
        Me.rdbList.Name = "rdbList"
        Me.rdbList.Size = New System.Drawing.Size(47, 17)
        Me.rdbList.TabIndex = 10
        Me.rdbList.Text = "Liste"
        Me.rdbList.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(75, 169)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Antwort :"
        '
        'txtAddWordsAnswer
        '
        Me.txtAddWordsAnswer.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddWordsAnswer.Location = New System.Drawing.Point(77, 185)
        Me.txtAddWordsAnswer.Multiline = True
        Me.txtAddWordsAnswer.Name = "txtAddWordsAnswer"
        Me.txtAddWordsAnswer.Size = New System.Drawing.Size(267, 52)
        Me.txtAddWordsAnswer.TabIndex = 8
        '
        'cmdAddWordsSearch
        '
        Me.cmdAddWordsSearch.Enabled = False
        Me.cmdAddWordsSearch.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddWordsSearch.Location = New System.Drawing.Point(292, 63)
        Me.cmdAddWordsSearch.Name = "cmdAddWordsSearch"
        Me.cmdAddWordsSearch.Size = New System.Drawing.Size(52, 21)
        Me.cmdAddWordsSearch.TabIndex = 7
        Me.cmdAddWordsSearch.Text = "Durch.."
        '
        'cmdAddWordsAdd
        '
        Me.cmdAddWordsAdd.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddWordsAdd.Location = New System.Drawing.Point(162, 245)
        Me.cmdAddWordsAdd.Name = "cmdAddWordsAdd"
        Me.cmdAddWordsAdd.Size = New System.Drawing.Size(88, 29)
        Me.cmdAddWordsAdd.TabIndex = 6
        Me.cmdAddWordsAdd.Text = "Hinzufügen"
        '
        'cmdAddWordsCancle
        '
        Me.cmdAddWordsCancle.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddWordsCancle.Location = New System.Drawing.Point(256, 245)
        Me.cmdAddWordsCancle.Name = "cmdAddWordsCancle"
        Me.cmdAddWordsCancle.Size = New System.Drawing.Size(88, 29)
        Me.cmdAddWordsCancle.TabIndex = 5
        Me.cmdAddWordsCancle.Text = "Abbrechen"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(77, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Frage :"
        '
        'txtAddWordsQuestion
        '
        Me.txtAddWordsQuestion.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddWordsQuestion.Location = New System.Drawing.Point(77, 112)
        Me.txtAddWordsQuestion.Multiline = True
        Me.txtAddWordsQuestion.Name = "txtAddWordsQuestion"
        Me.txtAddWordsQuestion.Size = New System.Drawing.Size(267, 52)
        Me.txtAddWordsQuestion.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(74, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Pfad der Wörteliste :"
        '
        'txtAddWordsPath
        '
        Me.txtAddWordsPath.Enabled = False
        Me.txtAddWordsPath.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddWordsPath.Location = New System.Drawing.Point(77, 63)
        Me.txtAddWordsPath.Name = "txtAddWordsPath"
        Me.txtAddWordsPath.Size = New System.Drawing.Size(214, 21)
        Me.txtAddWordsPath.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label18.Location = New System.Drawing.Point(19, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(139, 19)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Wörter Hinzufügen"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(221, 117)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Wörter :"
        '
        'lblWordCount
        '
        Me.lblWordCount.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWordCount.Location = New System.Drawing.Point(221, 133)
        Me.lblWordCount.Name = "lblWordCount"
        Me.lblWordCount.Size = New System.Drawing.Size(92, 17)
        Me.lblWordCount.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label7.Location = New System.Drawing.Point(16, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(93, 23)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Menu"
        Me.Label7.UseCompatibleTextRendering = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(130, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Wörter :"
        '
        'cmbWords
        '
        Me.cmbWords.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWords.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWords.Items.AddRange(New Object() {"1 - Neu Hinzufügen", "2 - Bearbeiten", "3 - Löschen"})
        Me.cmbWords.Location = New System.Drawing.Point(133, 200)
        Me.cmbWords.Name = "cmbWords"
        Me.cmbWords.Size = New System.Drawing.Size(152, 21)
        Me.cmbWords.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(130, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Level :"
        '
        'cmbLevel
        '
        Me.cmbLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbLevel.Location = New System.Drawing.Point(133, 133)
        Me.cmbLevel.Name = "cmbLevel"
        Me.cmbLevel.Size = New System.Drawing.Size(74, 21)
        Me.cmbLevel.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 376)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 31)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Design and Development by M.Solvenor 2007"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.lblDescriptionCard)
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(333, 185)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(139, 117)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Info"
        '
        'lblDescriptionCard
        '
        Me.lblDescriptionCard.ForeColor = System.Drawing.Color.Navy
        Me.lblDescriptionCard.Location = New System.Drawing.Point(6, 19)
        Me.lblDescriptionCard.Name = "lblDescriptionCard"
        Me.lblDescriptionCard.Size = New System.Drawing.Size(127, 82)
        Me.lblDescriptionCard.TabIndex = 2
        '
        'lblKarteiName
        '
        Me.lblKarteiName.BackColor = System.Drawing.Color.Transparent
        Me.lblKarteiName.Font = New System.Drawing.Font("Calibri", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKarteiName.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblKarteiName.Location = New System.Drawing.Point(16, 18)
        Me.lblKarteiName.Name = "lblKarteiName"
        Me.lblKarteiName.Size = New System.Drawing.Size(456, 48)
        Me.lblKarteiName.TabIndex = 5
        Me.lblKarteiName.Text = "#KarteiName"
        Me.lblKarteiName.UseCompatibleTextRendering = True
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(384, 376)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(88, 48)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "Kartei Verlassen"
        '
        'cmdNewWords
        '
        Me.cmdNewWords.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewWords.Location = New System.Drawing.Point(16, 185)
        Me.cmdNewWords.Name = "cmdNewWords"
        Me.cmdNewWords.Size = New System.Drawing.Size(88, 48)
        Me.cmdNewWords.TabIndex = 3
        Me.cmdNewWords.Text = "Wörter"
        '
        'cmdConfig
        '
        Me.cmdConfig.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfig.Location = New System.Drawing.Point(16, 254)
        Me.cmdConfig.Name = "cmdConfig"
        Me.cmdConfig.Size = New System.Drawing.Size(88, 48)
        Me.cmdConfig.TabIndex = 2
        Me.cmdConfig.Text = "Kartei Konfigurieren"
        '
        'cmdTrain
        '
        Me.cmdTrain.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrain.Location = New System.Drawing.Point(16, 117)
        Me.cmdTrain.Name = "cmdTrain"
        Me.cmdTrain.Size = New System.Drawing.Size(88, 48)
        Me.cmdTrain.TabIndex = 1
        Me.cmdTrain.Text = "Kartei Trainieren"
        '
        'pnlTrainingMenu
        '
        Me.pnlTrainingMenu.BackColor = System.Drawing.Color.Transparent
        Me.pnlTrainingMenu.Controls.Add(Me.GroupBox4)
        Me.pnlTrainingMenu.Controls.Add(Me.txtTrainingAnswer)
        Me.pnlTrainingMenu.Controls.Add(Me.Label14)
        Me.pnlTrainingMenu.Controls.Add(Me.lblTrainingQuestion)
        Me.pnlTrainingMenu.Controls.Add(Me.Label9)
        Me.pnlTrainingMenu.Controls.Add(Me.Label8)
        Me.pnlTrainingMenu.Controls.Add(Me.Label11)
        Me.pnlTrainingMenu.Controls.Add(Me.GroupBox3)
        Me.pnlTrainingMenu.Controls.Add(Me.lblKarteiNameTraining)
        Me.pnlTrainingMenu.Controls.Add(Me.cmdTrainingExit)
        Me.pnlTrainingMenu.Controls.Add(Me.cmdTrainingNext)
        Me.pnlTrainingMenu.Controls.Add(Me.cmdTrainingSolution)
        Me.pnlTrainingMenu.Controls.Add(Me.cmdTrainingCheck)
        Me.pnlTrainingMenu.Location = New System.Drawing.Point(520, 472)
        Me.pnlTrainingMenu.Name = "pnlTrainingMenu"
        Me.pnlTrainingMenu.Size = New System.Drawing.Size(480, 432)
        Me.pnlTrainingMenu.TabIndex = 2
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.lblWords)
        Me.GroupBox4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(333, 133)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(139, 53)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Wörter"
        '
        'lblWords
        '
        Me.lblWords.ForeColor = System.Drawing.Color.Navy
        Me.lblWords.Location = New System.Drawing.Point(6, 19)
        Me.lblWords.Name = "lblWords"
        Me.lblWords.Size = New System.Drawing.Size(127, 20)
        Me.lblWords.TabIndex = 2
        '
        'txtTrainingAnswer
        '
        Me.txtTrainingAnswer.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrainingAnswer.Location = New System.Drawing.Point(141, 220)
        Me.txtTrainingAnswer.Multiline = True
        Me.txtTrainingAnswer.Name = "txtTrainingAnswer"
        Me.txtTrainingAnswer.Size = New System.Drawing.Size(173, 82)
        Me.txtTrainingAnswer.TabIndex = 18
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(138, 204)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Antwort :"
        '
        'lblTrainingQuestion
        '
        Me.lblTrainingQuestion.BackColor = System.Drawing.Color.Transparent
        Me.lblTrainingQuestion.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrainingQuestion.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblTrainingQuestion.Location = New System.Drawing.Point(141, 133)
        Me.lblTrainingQuestion.Name = "lblTrainingQuestion"
        Me.lblTrainingQuestion.Size = New System.Drawing.Size(173, 64)
        Me.lblTrainingQuestion.TabIndex = 16
        Me.lblTrainingQuestion.Text = "Training"
        Me.lblTrainingQuestion.UseCompatibleTextRendering = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(138, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Frage :"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label8.Location = New System.Drawing.Point(16, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(93, 23)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Training"
        Me.Label8.UseCompatibleTextRendering = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(13, 376)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(138, 31)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Design and Development by M.Solvenor 2007"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.lblTrainingInfo)
        Me.GroupBox3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(333, 185)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(139, 117)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Info"
        '
        'lblTrainingInfo
        '
        Me.lblTrainingInfo.ForeColor = System.Drawing.Color.Navy
        Me.lblTrainingInfo.Location = New System.Drawing.Point(6, 19)
        Me.lblTrainingInfo.Name = "lblTrainingInfo"
        Me.lblTrainingInfo.Size = New System.Drawing.Size(127, 82)
        Me.lblTrainingInfo.TabIndex = 2
        '
        'lblKarteiNameTraining
        '
        Me.lblKarteiNameTraining.BackColor = System.Drawing.Color.Transparent
        Me.lblKarteiNameTraining.Font = New System.Drawing.Font("Calibri", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKarteiNameTraining.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblKarteiNameTraining.Location = New System.Drawing.Point(16, 18)
        Me.lblKarteiNameTraining.Name = "lblKarteiNameTraining"
        Me.lblKarteiNameTraining.Size = New System.Drawing.Size(456, 48)
        Me.lblKarteiNameTraining.TabIndex = 5
        Me.lblKarteiNameTraining.Text = "#KarteiName"
        Me.lblKarteiNameTraining.UseCompatibleTextRendering = True
        '
        'cmdTrainingExit
        '
        Me.cmdTrainingExit.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrainingExit.Location = New System.Drawing.Point(384, 376)
        Me.cmdTrainingExit.Name = "cmdTrainingExit"
        Me.cmdTrainingExit.Size = New System.Drawing.Size(88, 48)
        Me.cmdTrainingExit.TabIndex = 4
        Me.cmdTrainingExit.Text = "Taining Beenden"
        '
        'cmdTrainingNext
        '
        Me.cmdTrainingNext.Enabled = False
        Me.cmdTrainingNext.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrainingNext.Location = New System.Drawing.Point(16, 185)
        Me.cmdTrainingNext.Name = "cmdTrainingNext"
        Me.cmdTrainingNext.Size = New System.Drawing.Size(88, 48)
        Me.cmdTrainingNext.TabIndex = 3
        Me.cmdTrainingNext.Text = "Weiter"
        '
        'cmdTrainingSolution
        '
        Me.cmdTrainingSolution.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrainingSolution.Location = New System.Drawing.Point(16, 254)
        Me.cmdTrainingSolution.Name = "cmdTrainingSolution"
        Me.cmdTrainingSolution.Size = New System.Drawing.Size(88, 48)
        Me.cmdTrainingSolution.TabIndex = 2
        Me.cmdTrainingSolution.Text = "Lösung"
        '
        'cmdTrainingCheck
        '
        Me.cmdTrainingCheck.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTrainingCheck.Location = New System.Drawing.Point(16, 117)
        Me.cmdTrainingCheck.Name = "cmdTrainingCheck"
        Me.cmdTrainingCheck.Size = New System.Drawing.Size(88, 48)
        Me.cmdTrainingCheck.TabIndex = 1
        Me.cmdTrainingCheck.Text = "Überprüfen"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(503, 455)
        Me.Controls.Add(Me.pnlMainMenu)
        Me.Controls.Add(Me.pnlCardMenu)
        Me.Controls.Add(Me.pnlTrainingMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Vokabel Trainer"
        Me.pnlMainMenu.ResumeLayout(False)
        Me.pnlMainMenu.PerformLayout()
        Me.pnlNewCard.ResumeLayout(False)
        Me.pnlNewCard.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlCardMenu.ResumeLayout(False)
        Me.pnlCardMenu.PerformLayout()
        Me.pnlCardConfig.ResumeLayout(False)
        Me.pnlCardConfig.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.pnlChangeWords.ResumeLayout(False)
        Me.pnlChangeWords.PerformLayout()
        Me.pnlRemoveWords.ResumeLayout(False)
        Me.pnlRemoveWords.PerformLayout()
        Me.pnlAddWord.ResumeLayout(False)
        Me.pnlAddWord.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlTrainingMenu.ResumeLayout(False)
        Me.pnlTrainingMenu.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMainMenu As System.Windows.Forms.Panel
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmbCards As System.Windows.Forms.ComboBox
    Friend WithEvents cmdTrain As System.Windows.Forms.Button
    Friend WithEvents cmdConfig As System.Windows.Forms.Button
    Friend WithEvents cmdNewWords As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lblKarteiName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDescriptionMain As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDescriptionCard As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbLevel As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbWords As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlTrainingMenu As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTrainingInfo As System.Windows.Forms.Label
    Friend WithEvents lblKarteiNameTraining As System.Windows.Forms.Label
    Friend WithEvents cmdTrainingExit As System.Windows.Forms.Button
    Friend WithEvents cmdTrainingNext As System.Windows.Forms.Button
    Friend WithEvents cmdTrainingSolution As System.Windows.Forms.Button
    Friend WithEvents cmdTrainingCheck As System.Windows.Forms.Button
    Friend WithEvents txtTrainingAnswer As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblTrainingQuestion As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblWordCount As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblWords As System.Windows.Forms.Label
    Friend WithEvents pnlNewCard As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNewCardDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtNewCardName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdNewCardCreate As System.Windows.Forms.Button
    Friend WithEvents cmdNewCardCancle As System.Windows.Forms.Button
    Friend WithEvents pnlAddWord As System.Windows.Forms.Panel
    Friend WithEvents cmdAddWordsSearch As System.Windows.Forms.Button
    Friend WithEvents cmdAddWordsAdd As System.Windows.Forms.Button
    Friend WithEvents cmdAddWordsCancle As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAddWordsQuestion As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtAddWordsPath As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents rdbWord As System.Windows.Forms.RadioButton
    Friend WithEvents rdbList As System.Windows.Forms.RadioButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAddWordsAnswer As System.Windows.Forms.TextBox
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pnlRemoveWords As System.Windows.Forms.Panel
    Friend WithEvents cmdRemoveWordsRemove As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveWordsCancle As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents clbRemoveWordsList As System.Windows.Forms.CheckedListBox
    Friend WithEvents pnlChangeWords As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdChangeWordsChange As System.Windows.Forms.Button
    Friend WithEvents cmdChangeWordsEnd As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtChangeWordsAnswer As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtChangeWordsQuestion As System.Windows.Forms.TextBox
    Friend WithEvents lsbChangeWordsList As System.Windows.Forms.ListBox
    Friend WithEvents pnlCardConfig As System.Windows.Forms.Panel
    Friend WithEvents cmbCardConfig2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbCardConfig1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmdCardConfigSave As System.Windows.Forms.Button
    Friend WithEvents cmdCardConfigCancle As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbCardConfig5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmbCardConfig4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbCardConfig3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlCardMenu As System.Windows.Forms.Panel

End Class
End Namespace
