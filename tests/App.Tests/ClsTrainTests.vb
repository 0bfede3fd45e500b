''' <summary>The rules of clsTrain that training rests on, on the words of one deck.</summary>
Public Class ClsTrainTests
    Inherits UI

    ''' <summary>
    ''' Every trainer works on deck 1, the KARTEI_ID that Seed gives each word.
    ''' </summary>
    Private Function Train(ByVal Level As Integer, ByVal Mode As Integer) As VokabelTrainer.clsTrain
        Dim Trainer As New VokabelTrainer.clsTrain
        Trainer.Inizialize(Level, 1, DB, Mode)
        Return Trainer
    End Function

    ''' <summary>
    ''' Field 0 is the word asked; field 1, read as a number, goes back to checkSolution with the
    ''' answer.
    ''' </summary>
    Private Shared Function Ask(ByVal Trainer As VokabelTrainer.clsTrain) As String()
        Return Trainer.getNextWord().Split("|"c)
    End Function

    <Fact>
    Public Sub LevelRisesUpToFiveAndFallsDownToOne()
        ' Levels 5, 1, 3, 3: a right answer on 5 stays 5, a wrong one on 1 stays 1, and on 3 the
        ' right "up" rises to 4 while the wrong "down" falls to 2, giving "5;1;4;2".
        Seed("top,oben,5", "low,unten,1", "up,hoch,3", "down,runter,3")
        Dim Trainer = Train(5, 0)
        Assert.Equal("OK", Trainer.checkSolution("oben", CInt(Ask(Trainer)(1))))
        Trainer.Unload()
        Trainer = Train(1, 0)
        Assert.Equal("unten", Trainer.checkSolution("falsch", CInt(Ask(Trainer)(1))))
        Trainer.Unload()
        Trainer = Train(3, 0)
        For i As Integer = 1 To 2
            Dim Question() As String = Ask(Trainer)
            Trainer.checkSolution(If(Question(0) = "up", "hoch", "falsch"), CInt(Question(1)))
        Next
        Trainer.Unload()
        Assert.Equal("5;1;4;2", DB.GetData("select LEVEL_W from DATA order by ID"))
    End Sub

    <Fact>
    Public Sub ModeDecidesTheSideAsked()
        Seed("Haus,house,1")
        Dim Trainer = Train(1, 0)
        Dim Question() As String = Ask(Trainer)
        Assert.Equal("Haus", Question(0))
        Assert.Equal("house", Trainer.getSolution())
        Assert.Equal("OK", Trainer.checkSolution("house", CInt(Question(1))))
        ' The first trainer is not unloaded, and the next level-1 trainer is expected to find Haus
        ' still there.
        Trainer = Train(1, 1)
        Question = Ask(Trainer)
        Assert.Equal("house", Question(0))
        Assert.Equal("Haus", Trainer.getSolution())
        Assert.Equal("OK", Trainer.checkSolution("Haus", CInt(Question(1))))
        Dim Asked As New HashSet(Of String)
        ' Mode 2 may ask either side, so forty asks are expected to show both sides.
        For i As Integer = 1 To 40
            Trainer = Train(1, 2)
            Question = Ask(Trainer)
            Asked.Add(Question(0))
            Assert.Equal(If(Question(0) = "Haus", "house", "Haus"), Trainer.getSolution())
            Assert.Equal("OK", Trainer.checkSolution(Trainer.getSolution(), CInt(Question(1))))
        Next
        Assert.Equal(2, Asked.Count)
    End Sub

    <Fact>
    Public Sub RoundEndsOnceEveryWordWasAsked()
        Seed("Haus,house,1", "Baum,tree,1")
        Dim Trainer = Train(1, 0)
        Dim Asked As New HashSet(Of String) From {Ask(Trainer)(0), Ask(Trainer)(0)}
        Assert.Equal(2, Asked.Count)
        ' Once both words were asked the round gives "END", and a level with no words gives it at
        ' once.
        Assert.Equal("END", Ask(Trainer)(0))
        Assert.Equal("END", Ask(Train(2, 0))(0))
    End Sub
End Class
