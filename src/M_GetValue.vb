''' <summary>
''' Helpers here convert characters to bit strings and back, query the circuit settings and schedule
''' tables, test record limits, and validate a fixed-width 30-character input line. CBinary turns a
''' character into an 8-digit binary string, CalcXor compares two such strings digit by digit, and
''' Rbinary4 turns a binary string back into hexadecimal. The schedule checks only read CircuitMode,
''' T_WeekTable, T_YearTable and T_YearETable, so their answers reflect whatever those shared
''' collections hold at call time.
''' </summary>
Module M_GetValue
    Public Function CalcXor(ByVal comp1 As String, ByVal comp2 As String) As String
        ' Builds the result one digit per position 1–8, e.g. "00001111" against "00111100" gives
        ' "00110011"; past the end Mid yields "", so missing positions count as equal.
        CalcXor = ""
        For i As Byte = 1 To 8
            CalcXor = CalcXor & IIf(Mid(comp1, i, 1) = Mid(comp2, i, 1), "0", "1")
        Next
    End Function

    Public Function CBinary(ByVal convstr As String) As String
        ' Seven leading zeros plus Right keep exactly 8 digits, e.g. "A" is 65, "1000001", then
        ' "01000001"; any higher bits are cut off.
        Return Right("0000000" & Convert.ToString(Asc(convstr), 2), 8)
    End Function

    Public Function Rbinary4(ByVal convstr As String) As String
        ' Hex output is unpadded and uppercase: "1010" gives "A", "00110011" gives "33"; a value
        ' above 8 bits cannot fit the Byte parse.
        Return Convert.ToByte(convstr, 2).ToString("X")
    End Function

    Public Function ProgramEnable() As Boolean
        ProgramEnable = False
        ' Circuits are indexed 1 to 8; the scan stops at the first one whose mode is not None.
        For CircuitNO As Short = 1 To 8
            If CircuitMode(CircuitNO).Mode <> enumMode.None Then
                ProgramEnable = True
                Exit For
            End If
        Next CircuitNO
    End Function

    Public Function IsLoaded(ByVal FormName As String) As Boolean
        IsLoaded = False
        For Each frmObj In My.Application.OpenForms
            If frmObj.Name = FormName Then
                IsLoaded = True
                Exit For
            End If
        Next
    End Function

    Public Function Check_CircuitProgram(ByVal vCircuitNO As Short) As Boolean
        ' Tables are tried in order week, year, then YearE, and later queries run only if earlier
        ' ones find nothing for the circuit.
        If (From w As WeekRecord In T_WeekTable Where w.CircuitNO = vCircuitNO).Count > 0 Then
            Check_CircuitProgram = True
        ElseIf (From w As T_Year In T_YearTable Where w.CircuitNO = vCircuitNO).Count > 0 Then
            Check_CircuitProgram = True
        ElseIf (From w As T_YearE In T_YearETable Where w.CircuitNO = vCircuitNO).Count > 0 Then
            Check_CircuitProgram = True
        Else
            Check_CircuitProgram = False
        End If
    End Function

    Public Function Check_YearProgram(ByVal CircuitNO As Short, ByVal yyyy As Short, ByVal mm As Short, ByVal dd As Short) As Boolean
        Check_YearProgram = (From w As T_Year In T_YearTable Where w.CircuitNO = CircuitNO And w.Year = yyyy And w.Month = mm And w.Day = dd Select w).Count > 0
    End Function

    Public Function Check_YearEProgram(ByVal CircuitNO As Short, ByVal mm As Short, ByVal dd As Short) As Boolean
        Check_YearEProgram = (From w As T_YearE In T_YearETable Where w.CircuitNO = CircuitNO And w.Month = mm And w.Day = dd Select w).Count > 0
    End Function

    Public Function WeekMaxRecord(ByVal AddCount As Integer) As Boolean
        ' The limit itself may be reached but not passed: with 98 records, adding 2 against a
        ' limit of 100 gives False, adding 3 gives True.
        WeekMaxRecord = (From w In T_WeekTable Select w).Count + AddCount > WeekMax
    End Function

    Public Function YearMaxRecord(ByVal AddCount As Integer) As Boolean
        YearMaxRecord = (From w In T_YearTable Select w).Count + AddCount > YearMax
    End Function


    Public Function CheckInputFileData(ByVal InputFile As String) As Boolean
        '1.入力ＣＳＶの必須チェック（30バイト）
        '2.入力ＣＳＶの回路Noチェック（回路No：1～3）受益者コード：1=3（「1」＝「3」のとき回路は01のみ）???
        '3.入力ＣＳＶの回路Noチェック（回路No：1～4）パターン：1=3（「1」<>「3」のとき回路は01～04のみ）
        '4.入力ＣＳＶの負荷OnOffNoチェック （1～8）
        '5.入力ＣＳＶのスタート時間がスタートタイプ＜＞３のとき「分」は00～59の入力（１の位が「０」の場合）


        CheckInputFileData = False
        '1.入力ＣＳＶの必須チェック（30バイト）
        If Len(InputFile) <> 30 Then
            CheckInputFileData = False
            Exit Function
        End If
        '2.入力ＣＳＶの回路Noチェック（回路No：1～3）受益者コード：1=3（「1」＝「3」のとき回路は01のみ）
        If Not IsNumeric(Mid(InputFile, 1, 1)) Then Exit Function
        ' Each check rejects a blank or any other non-digit first, then digits 0 and 4–9, so the
        ' first character must be 1–3.
        Select Case CShort(Mid(InputFile, 1, 1))
            Case 0, 4 To 9
                Exit Function
        End Select

        '3.入力ＣＳＶの回路Noチェック（回路No：1～4）パターン：1=3（「1」<>「3」のとき回路は01～04のみ）
        If Not IsNumeric(Mid(InputFile, 2, 1)) Then Exit Function
        Select Case CShort(Mid(InputFile, 2, 1))
            Case 0, 5 To 9
                Exit Function
        End Select

        '4.入力ＣＳＶの負荷OnOffNoチェック （1～8）
        If Not IsNumeric(Mid(InputFile, 3, 1)) Then Exit Function
        Select Case CShort(Mid(InputFile, 3, 1))
            Case 0, 9
                Exit Function
        End Select

        '5.入力ＣＳＶのスタート時間がスタートタイプ＜＞３のとき「分」は00～59の入力（１の位が「０」の場合）
        '  常に T/O許可の分の秒もチェックする・・・デバッグ項目に対応
        If CDbl(Mid(InputFile, 1, 1)) <> 3 Then
            If Not IsNumeric(Mid(InputFile, 10, 2)) Then
                Exit Function
            ElseIf CShort(Mid(InputFile, 2, 1)) = 3 Then
                ' With a second character of 3, "00" is accepted, so the allowed range is 00–59.
                If CShort(Mid(InputFile, 10, 2)) > 59 Then Exit Function
            Else
                ' Otherwise "00" is also rejected, leaving 01–59, e.g. "45" passes and "00" fails.
                Select Case CShort(Mid(InputFile, 10, 2))
                    Case 0, 60 To 99
                        Exit Function
                End Select
            End If
        End If

        ' Reached only when every earlier check has passed.
        CheckInputFileData = True
    End Function

End Module
