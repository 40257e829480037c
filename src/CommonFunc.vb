''' <summary>
''' Builds and checks date-based serial numbers. SerialNoGet takes the last day of the month after
''' the current one and scrambles its eight yyyyMMdd digits. SerialNoCheck and SerialLimitGet undo
''' that scrambling to recover the date: the first tests it against today, and the second returns it
''' as yyyy/MM/dd. All three rethrow any exception unchanged.
''' </summary>
Public Class CommonFunc
    ''' <summary>
    ''' シリアルナンバー取得
    ''' </summary>
    Public Shared Function SerialNoGet() As String   
        SerialNoGet = String.Empty

        Try
            ' AddMonths clamps the day to the target month's length, so this always lands in the
            ' following month.
            Dim TomorrowDate As DateTime = DateTime.Today.AddMonths(1)
            Dim MonthEnd = New DateTime(TomorrowDate.Year, TomorrowDate.Month, System.DateTime.DaysInMonth(TomorrowDate.Year, TomorrowDate.Month))
            Dim SerialNo As String = MonthEnd.ToString("yyyyMMdd")
            ' If the month-end string is digits d0 to d7, the serial is d3 d7 d0 d4 d1 d6 d5 d2.
            SerialNoGet = SerialNo.Substring(3, 1) + SerialNo.Substring(7, 1) + SerialNo.Substring(0, 1) + SerialNo.Substring(4, 1) + SerialNo.Substring(1, 1) + SerialNo.Substring(6, 1) + SerialNo.Substring(5, 1) + SerialNo.Substring(2, 1)
        Catch ex As Exception
            Throw
        End Try
        
    End Function
    
    ''' <summary>
    ''' シリアルナンバー チェック
    ''' </summary>
    Public Shared Function SerialNoCheck(ByVal SerialNo As String) As Boolean
        SerialNoCheck = False
        Dim Decord As String
        Try
            Dim LimitOverFlag As Boolean = False
            ' A ninth character of * lets a serial whose date has passed still pass the check. Any
            ' characters after the eighth are otherwise ignored. A serial of Nothing throws at
            ' this Length test.
            If SerialNo.Length = 9 Then
                If SerialNo.Substring(8, 1) = "*" Then
                    LimitOverFlag = True
                End If
            End If
            Dim today As DateTime = DateTime.Today
            Dim NowDay As String = today.ToString("yyyyMMdd")
            If SerialNo.Length < 8 Then
                Return False
            End If
            ' This is the inverse of SerialNoGet's order. For example, d0 sits at serial position
            ' 2 and d1 at position 4, so a serial from SerialNoGet decodes back to its yyyyMMdd
            ' date.
            Decord = SerialNo.Substring(2, 1) + SerialNo.Substring(4, 1) + SerialNo.Substring(7, 1) + SerialNo.Substring(0, 1) + SerialNo.Substring(3, 1) + SerialNo.Substring(6, 1) + SerialNo.Substring(5, 1) + SerialNo.Substring(1, 1)
            Dim DecordSplit(2) As String
            DecordSplit(0) = Mid(Decord, 1, 4)
            DecordSplit(1) = Mid(Decord, 5, 2)
            DecordSplit(2) = Mid(Decord, 7, 2)
            ' Fails digit strings that do not form a real calendar date, such as a month of 13.
            If Not IsDate(DecordSplit(0) & "/" & DecordSplit(1) & "/" & DecordSplit(2)) Then
                Return False
            End If

            ' Both values are eight-digit yyyyMMdd strings, so string order matches date order. A
            ' serial dated today still passes.
            If Decord < NowDay Then
                If Not LimitOverFlag Then
                    Return False
                End If
            End If
            SerialNoCheck = True
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' シリアルナンバー 期限日取得
    ''' </summary>
    Public Shared Function SerialLimitGet(ByVal SerialNo As String) As String
        SerialLimitGet = String.Empty
        Try
            If SerialNo.Length < 8 Then
                Return String.Empty
            End If
            ' This is the same decoding as SerialNoCheck, but with no expiry test, so a date
            ' already passed is still returned.
            Dim Decord As String = SerialNo.Substring(2, 1) + SerialNo.Substring(4, 1) + SerialNo.Substring(7, 1) + SerialNo.Substring(0, 1) + SerialNo.Substring(3, 1) + SerialNo.Substring(6, 1) + SerialNo.Substring(5, 1) + SerialNo.Substring(1, 1)
            Dim DecordSplit(2) As String
            DecordSplit(0) = Mid(Decord, 1, 4)
            DecordSplit(1) = Mid(Decord, 5, 2)
            DecordSplit(2) = Mid(Decord, 7, 2)
            If Not IsDate(DecordSplit(0) & "/" & DecordSplit(1) & "/" & DecordSplit(2)) Then
                Return String.Empty
            End If
            ' The result is either the yyyy/MM/dd form or empty when the digits are not a valid
            ' date.
            Return DecordSplit(0) & "/" & DecordSplit(1) & "/" & DecordSplit(2)
        Catch ex As Exception
            Throw
        End Try

    End Function

End Class
