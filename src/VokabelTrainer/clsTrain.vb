' Runs one vocabulary drill over the words of a single card box and level. Inizialize loads the
' words through a clsDB that must already be opened. getNextWord then hands out unused words in
' random order, checkSolution grades a reply and moves that word's level, and Unload writes every
' level back. Direction picks the side asked: 0 asks DataA, 1 asks DataB, and 2 picks a side per
' question and keeps it in ActualQuestionDirection for grading.
Option Strict On
Option Explicit On 

Namespace VokabelTrainer
Public Class clsTrain

    ''' <summary>
    ''' One word pair loaded from the DATA table. Used marks words already handed out in this run.
    ''' </summary>
    Structure Data
        Dim ID As Integer
        Dim DataA As String
        Dim DataB As String
        Dim Level As Integer
        Dim Used As Boolean
    End Structure

    Private DB As clsDB
    Private OpenWordList() As Data
    Private WorkedList() As Data
    ''' <summary>
    ''' Counts the words handed out so far; getNextWord stops once this reaches the list length.
    ''' </summary>
    Private UsedWords As Integer
    Private Direction As Short   '0=a-b 1=b-a 2=media
    Private ActualQuestionDirection As Integer
    ''' <summary>
    ''' Index of the word handed out last, read by getSolution.
    ''' </summary>
    Private ActualPosition As Integer

    Public Function Inizialize(ByVal Level As Integer, ByVal Card As Integer, ByVal clsDB As clsDB, ByVal intDirection As Integer) As String
        DB = clsDB
        OpenWordList = CType(CreateWordList(Level, Card), Data())
        Direction = CType(intDirection, Short)
        UsedWords = 0
        Return "Inizialized"
    End Function

    Public Function getNextWord() As String
        Dim TempName As String = ""
        Dim Random As Integer

        ' Returns "END" once every word is used. An empty list ends at once, since its upper bound
        ' is -1.
        If UsedWords = OpenWordList.GetUpperBound(0) + 1 Then Return "END"
        Do While True
            ' Draws indexes until it hits an unused word. This finishes because the check above
            ' guarantees at least one unused word remains.
            Random = CType(Int(Rnd * (OpenWordList.GetUpperBound(0) + 1)), Integer)
            If OpenWordList(Random).Used = False Then Exit Do
        Loop

        Select Case Direction
            Case 0
                ' The reply is question|index|words used before this one|total, for example
                ' "word|3|0|10". The caller passes the index back to checkSolution.
                TempName = OpenWordList(Random).DataA & "|" & Random & "|" & UsedWords & "|" & (OpenWordList.GetUpperBound(0) + 1)
            Case 1
                TempName = OpenWordList(Random).DataB & "|" & Random & "|" & UsedWords & "|" & (OpenWordList.GetUpperBound(0) + 1)
            Case 2
                ' Yields 1 or 2; 1 asks DataA and 2 asks DataB.
                ActualQuestionDirection = CType(Int(Rnd * 2) + 1, Integer)
                If ActualQuestionDirection = 1 Then
                    TempName = OpenWordList(Random).DataA & "|" & Random & "|" & UsedWords & "|" & (OpenWordList.GetUpperBound(0) + 1)
                Else
                    TempName = OpenWordList(Random).DataB & "|" & Random & "|" & UsedWords & "|" & (OpenWordList.GetUpperBound(0) + 1)
                End If
        End Select
        UsedWords += 1
        OpenWordList(Random).Used = True
        ActualPosition = Random

        Return TempName
    End Function

    ''' <summary>
    ''' The answer to the question handed out last: the side that checkSolution compares against.
    ''' </summary>
    Public Function getSolution() As String
        If Direction = 1 OrElse (Direction = 2 AndAlso ActualQuestionDirection = 2) Then Return OpenWordList(ActualPosition).DataA
        Return OpenWordList(ActualPosition).DataB
    End Function

    ''' <summary>
    ''' Compares the reply with the side that was not asked. A match raises Level by one, up to 5,
    ''' and returns "OK". A miss lowers Level by one, down to 1, and returns the correct answer. In
    ''' direction 2 it reads ActualQuestionDirection, so it must grade the word from the latest
    ''' getNextWord.
    ''' </summary>
    Public Function checkSolution(ByVal Solution As String, ByVal Position As Integer) As String
        Select Case Direction
            Case 0
                If Solution = OpenWordList(Position).DataB Then
                    If OpenWordList(Position).Level <> 5 Then
                        OpenWordList(Position).Level += 1
                    End If
                    Return "OK"
                Else
                    If OpenWordList(Position).Level <> 1 Then
                        OpenWordList(Position).Level -= 1
                    End If
                    Return OpenWordList(Position).DataB
                End If
            Case 1
                If Solution = OpenWordList(Position).DataA Then
                    If OpenWordList(Position).Level <> 5 Then
                        OpenWordList(Position).Level += 1
                    End If
                    Return "OK"
                Else
                    If OpenWordList(Position).Level <> 1 Then
                        OpenWordList(Position).Level -= 1
                    End If
                    Return OpenWordList(Position).DataA
                End If
            Case 2
                If ActualQuestionDirection = 1 Then
                    If Solution = OpenWordList(Position).DataB Then
                        If OpenWordList(Position).Level <> 5 Then
                            OpenWordList(Position).Level += 1
                        End If
                        Return "OK"
                    Else
                        If OpenWordList(Position).Level <> 1 Then
                            OpenWordList(Position).Level -= 1
                        End If
                        Return OpenWordList(Position).DataB
                    End If
                Else
                    If Solution = OpenWordList(Position).DataA Then
                        If OpenWordList(Position).Level <> 5 Then
                            OpenWordList(Position).Level += 1
                        End If
                        Return "OK"
                    Else
                        If OpenWordList(Position).Level <> 1 Then
                            OpenWordList(Position).Level -= 1
                        End If
                        Return OpenWordList(Position).DataA
                    End If
                End If
        End Select
    End Function

    Public Sub Unload()
        Dim x As Integer

        For x = 0 To OpenWordList.GetUpperBound(0)
            ' Saves each word's level by ID. A word that moved up or down will then be loaded
            ' under its new level in a later drill.
            DB.SetData("update DATA set LEVEL_W=" & OpenWordList(x).Level & " where ID=" & OpenWordList(x).ID)
        Next
    End Sub

    Private Function CreateWordList(ByVal Level As Integer, ByVal Card As Integer) As Array
        Dim TempData(-1) As Data
        Dim x As Integer

        ' Only words of one card box at one level are loaded; a level without words gives an
        ' empty list.
        DB.SetData("select ID,DATA_A,DATA_B,LEVEL_W from DATA where KARTEI_ID=" & Card & " and LEVEL_w=" & Level)
        ' The field order ID, DATA_A, DATA_B, LEVEL_W must match the select list above. The fields
        ' are read from the recordset, so a comma or semicolon inside a word stays part of it.
        For x = 0 To DB.recSet.RecordCount - 1
            ReDim Preserve TempData(x)
            TempData(x).ID = CType(DB.recSet.Fields(0).Value, Integer)
            TempData(x).DataA = CType(DB.recSet.Fields(1).Value, String)
            TempData(x).DataB = CType(DB.recSet.Fields(2).Value, String)
            TempData(x).Level = CType(DB.recSet.Fields(3).Value, Integer)
            DB.recSet.MoveNext()
        Next
        Return TempData
    End Function

End Class
End Namespace
