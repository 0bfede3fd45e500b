' Wraps one ADO connection to the Kartei.mdb Access file in the application's startup folder, plus
' one shared recordset. LoadDB must run first. SetData and GetData each close the recordset if it
' is open and reopen it with new SQL, so any earlier result is lost.
Option Explicit On 
Namespace VokabelTrainer
Public Class clsDB

    Public dBase As New ADODB.Connection
    Public recSet As New ADODB.Recordset

    Public Sub LoadDB()
        ' A client-side cursor makes RecordCount report the real row count, which the loops here
        ' and in clsTrain rely on.
        dBase.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        dBase.Mode = ADODB.ConnectModeEnum.adModeReadWrite
        dBase.Provider = "Microsoft.Jet.OLEDB.4.0"
        dBase.Open(System.Windows.Forms.Application.StartupPath & "\Kartei.mdb")
    End Sub

    Public Sub SetData(ByVal SQLString As String)
        If recSet.State <> ADODB.ObjectStateEnum.adStateClosed Then recSet.Close()
        recSet.Open(SQLString, dBase, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    Public Function GetData(ByVal SQLString As String) As String
        Dim k, i As Integer
        Dim strTemp As String = ""
        If recSet.State <> ADODB.ObjectStateEnum.adStateClosed Then recSet.Close()
        recSet.Open(SQLString, dBase, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockOptimistic)
        For k = 0 To recSet.RecordCount - 1
            ' Rows are joined by semicolons and fields by commas. For example, rows (1,a) and
            ' (2,b) give "1,a;2,b".
            If k <> 0 Then strTemp &= ";"
            For i = 0 To recSet.Fields.Count - 1
                If strTemp = "" Then
                    strTemp = recSet.Fields(i).Value
                Else
                    If i <> 0 Then
                        strTemp &= "," & recSet.Fields(i).Value
                    Else
                        strTemp &= recSet.Fields(i).Value
                    End If
                End If
            Next
            recSet.MoveNext()
        Next
        Return strTemp
    End Function


End Class
End Namespace
