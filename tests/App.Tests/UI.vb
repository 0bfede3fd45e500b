''' <summary>
''' Drives the program as a person would. Each test opens frmMain on a fresh copy of the empty
''' Kartei.mdb, put where clsDB looks for it: beside the running executable, which under the test host
''' is the host's own folder. The copy is deleted when the test ends.
''' </summary>
Public MustInherit Class UI
    Implements IDisposable

    Protected ReadOnly DB As New VokabelTrainer.clsDB
    Protected ReadOnly Form As VokabelTrainer.frmMain
    ''' <summary>Captions of the modal windows answered by Answer, in order.</summary>
    Protected ReadOnly Captions As New List(Of String)
    Private ReadOnly DbPath As String = Path.Combine(Application.StartupPath, "Kartei.mdb")

    Protected Sub New()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Kartei.empty.mdb"), DbPath, True)
        DB.LoadDB()
        Form = New VokabelTrainer.frmMain
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        File.Delete(DbPath)
    End Sub

    ''' <summary>
    ''' Answers the next modal windows that open, one result each: a message box is closed with the
    ''' result; a file dialog gets FileName typed into its name box and is accepted, again on each tick
    ''' until it has closed.
    ''' </summary>
    Protected Sub Answer(ByVal FileName As String, ByVal ParamArray Results() As DialogResult)
        Dim Queue As New Queue(Of DialogResult)(Results)
        Dim Clock As New Timer With {.Interval = 30}
        Dim Answered As Form = Nothing
        Dim Result As DialogResult
        Dim Ticks As Integer = 0
        AddHandler Clock.Tick,
            Sub()
                Dim Window As Form = New ArrayList(Application.OpenForms).Cast(Of Form)().LastOrDefault(Function(F) F.Modal)
                If Window Is Nothing OrElse (Window Is Answered AndAlso FileName Is Nothing) Then Return
                If Window IsNot Answered Then
                    If Queue.Count = 0 Then
                        Clock.Dispose()
                        Return
                    End If
                    Captions.Add(Window.Text)
                    Result = Queue.Dequeue()
                    Answered = Window
                End If
                If FileName Is Nothing Then
                    Window.DialogResult = Result
                    Return
                End If
                ' A file dialog shown for the first time takes a while before it accepts a name.
                Ticks += 1
                If Ticks < 10 Then Return
                Window.Controls.OfType(Of ComboBox)().Last(Function(Box) Box.GetType() Is GetType(ComboBox)).Text = FileName
                CType(Window.AcceptButton, Button).PerformClick()
            End Sub
        Clock.Start()
    End Sub

    Protected Sub Answer(ByVal ParamArray Results() As DialogResult)
        Answer(Nothing, Results)
    End Sub

    ''' <summary>Shows the form, opens the first deck and picks the word action with the given index.</summary>
    Protected Sub OpenDeck(Optional ByVal WordAction As Integer = -1)
        Form.Show()
        Form.cmbCards.SelectedIndex = 0
        Form.cmdOpen.PerformClick()
        If WordAction < 0 Then Return
        Form.cmbWords.SelectedIndex = WordAction
        Form.cmdNewWords.PerformClick()
    End Sub

    ''' <summary>Adds the deck "Englisch" and its words, each "DATA_A,DATA_B,LEVEL_W".</summary>
    Protected Sub Seed(ByVal ParamArray Words() As String)
        Using Connection As New SQLiteConnection("Data Source=" & DbPath)
            Connection.Open()
            Execute(Connection, "insert into MAIN (NAME,DESCRIPTION) values (@a,@b)", "Englisch", "")
            For Each Word As String In Words
                Dim Parts() As String = Word.Split(","c)
                Execute(Connection, "insert into DATA (KARTEI_ID,DATA_A,DATA_B,LEVEL_W) values (1,@a,@b,@c)", Parts)
            Next
        End Using
    End Sub

    Private Shared Sub Execute(ByVal Connection As SQLiteConnection, ByVal Sql As String, ByVal ParamArray Values() As String)
        Using Command As New SQLiteCommand(Sql, Connection)
            For i As Integer = 0 To Values.Length - 1
                Command.Parameters.AddWithValue("@" & ChrW(AscW("a"c) + i), Values(i))
            Next
            Command.ExecuteNonQuery()
        End Using
    End Sub
End Class
