' Holds program-wide limits, the circuit mode enum, per-circuit settings and the working variables
' forms use to hand data to one another. A form fills the Edit values, for example the circuit
' number and date range, before opening a dialog that reads them.
Option Strict Off
Option Explicit On


Module M_Definition

    '端末へのデータ転送時の週間プログラム数
    Public Const WeekMax As Short = 900
    '年間プログラムデータ数
    Public Const YearMax As Short = 500

    '回路のプログラムの種類
    Public Enum enumMode
        None = 0
        Hozi = 1    '報時
        Chime = 2   'チャイム
        Timer = 3   'タイマ
        ''' <summary>
        ''' The numeric order matters, because Form_Year lists a circuit only when its mode is above
        ''' None and below Repeat.
        ''' </summary>
        Repeat = 4  '繰返し
    End Enum

    '月足表示時回路の定数定義
    Structure Circuit_Sel
        Dim Time As Short '回路の時刻
        ''' <summary>
        ''' Holds an enumMode value stored as Short. Option Strict Off lets it be compared against
        ''' enum members directly.
        ''' </summary>
        Dim Mode As Short '回路のモード
        Dim Chime As Short '回路のチャイム
    End Structure

    '月足表示時回路
    Public CircuitMode(8) As Circuit_Sel '月足表示


    '現在の編集データの種類
    Public EditID As Short

    '編集処理時のレコードの存在確認フラグ保存用領域
    Public EditFlg As Boolean
    '編集処理時のProgram項目(週間プログラム)保存用領域
    Public EditCircuitNO As Short
    ''' <summary>
    ''' Form_Year sets this to 0 before opening the special program selection dialog.
    ''' </summary>
    Public EditSpecialNO As Short
    Public EditRepeat As Short
    Public EditChimeNO As Short
    Public EditYobiON As Short
    Public EditYobiOFF As Short
    Public EditTimeONH As Short
    Public EditTimeONM As Short
    Public EditTimeONS As Short
    Public EditTimeOFFH As Short
    Public EditTimeOFFM As Short

    '編集処理時のProgram項目(年間プログラム)保存用領域
    Public EditYearS As Short
    Public EditMonthS As Short
    Public EditDayS As Short
    Public EditYearE As Short
    Public EditMonthE As Short
    Public EditDayE As Short

    Public EditWeekSpecial As Short


    '印刷用データ
    Public PrintCircuitNO As Short
    Public PrintProgram As String
    Public PrintPulse As Short
    Public PrintYearString As String
    Public PrintYear As Short
    Public PrintMode As Short

End Module
