''' <summary>
''' The calendar of the yearly program screen. Form_Year uses only the members of MonthCalendar.
''' </summary>
Public Class KMPTCalendar
    Inherits MonthCalendar
End Class
