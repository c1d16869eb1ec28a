''' <summary>
''' In-memory tables of the program: the circuit settings, the weekly and special records, the
''' yearly records and the tables that the reports print from.
''' </summary>
Module M_Data

    '曜日（Combo_Yobiの並び順）
    Public Const YobiSun As Short = 0
    Public Const YobiMon As Short = 1
    Public Const YobiTue As Short = 2
    Public Const YobiWed As Short = 3
    Public Const YobiThu As Short = 4
    Public Const YobiFri As Short = 5
    Public Const YobiSat As Short = 6
    '平日（月～金）
    Public Const YobiAll As Short = 7
    '毎日
    Public Const YobiAllWeek As Short = 8

    '印刷の種類（PrintMode）
    Public Enum MODE_PRINT
        WeekP = 1
        SpecialP = 2
        YearP = 3
    End Enum

    '設定データ（回路毎）
    Public T_SettingTable As New List(Of T_Setting)
    '週間・特殊プログラム
    Public T_WeekTable As New List(Of WeekRecord)
    '週間プログラム（平日・毎日の表示用）
    Public T_WeekTTable As New List(Of T_WeekT)
    '週間プログラム（印刷用）
    Public T_WeekPTable As New List(Of WeekSchedule)
    '年間プログラム（年月日付き）
    Public T_YearTable As New List(Of T_Year)
    '年間プログラム（毎年）
    Public T_YearETable As New List(Of T_YearE)
    '年間プログラム（印刷用）
    Public T_YearPTable As New List(Of T_YearP)
    '特殊プログラム（印刷用）
    Public T_SpecialPTable As New List(Of T_SpecialP)

    ''' <summary>
    ''' One switching time of a weekly program (SpecialNO 0) or of a special number.
    ''' </summary>
    Public Class WeekRecord
        Public Property ID As Integer
        Public Property CircuitNO As Integer
        Public Property SpecialNO As Integer
        Public Property Repeat As Integer
        Public Property ChimeNO As Integer
        Public Property YobiON As Integer
        Public Property YobiOFF As Integer
        Public Property TimeONH As Integer
        Public Property TimeONM As Integer
        Public Property TimeONS As Integer
        Public Property TimeOFFH As Integer
        Public Property TimeOFFM As Integer
    End Class

    ''' <summary>
    ''' A merged row of the 平日 and 毎日 views.
    ''' </summary>
    Public Class T_WeekT
        Inherits WeekRecord
        Public Sub New(ByVal vID As Integer, ByVal vCircuitNO As Integer, ByVal vSpecialNO As Integer, ByVal vRepeat As Integer, ByVal vChimeNO As Integer, ByVal vYobiON As Integer, ByVal vYobiOFF As Integer,
                       ByVal vTimeONH As Integer, ByVal vTimeONM As Integer, ByVal vTimeONS As Integer, ByVal vTimeOFFH As Integer, ByVal vTimeOFFM As Integer)
            ID = vID
            CircuitNO = vCircuitNO
            SpecialNO = vSpecialNO
            Repeat = vRepeat
            ChimeNO = vChimeNO
            YobiON = vYobiON
            YobiOFF = vYobiOFF
            TimeONH = vTimeONH
            TimeONM = vTimeONM
            TimeONS = vTimeONS
            TimeOFFH = vTimeOFFH
            TimeOFFM = vTimeOFFM
        End Sub
    End Class

    ''' <summary>
    ''' A dated yearly entry. Year is the two-digit year; SpecialNO 0 stops the program that day.
    ''' </summary>
    Public Class T_Year
        Public Property ID As Integer
        Public Property CircuitNO As Integer
        Public Property Year As Integer
        Public Property Month As Integer
        Public Property Day As Integer
        Public Property SpecialNO As Integer
    End Class

    ''' <summary>
    ''' An every-year entry: a T_Year whose year is not used.
    ''' </summary>
    Public Class T_YearE
        Inherits T_Year
    End Class

    ''' <summary>
    ''' The program type and output time of one circuit.
    ''' </summary>
    Public Class T_Setting
        Public Property CircuitNO As Integer
        Public Property PulseTime As Integer
        Public Property Program As Integer
        Public Property Chime As Integer
        Public Sub New(ByVal vCircuitNO As Integer)
            CircuitNO = vCircuitNO
        End Sub
    End Class

End Module
