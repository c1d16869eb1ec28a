''' <summary>
''' Plain data holders for printed calendars: a week's seven day strings, a half-year block of six
''' month labels and six month strings with a print index and count, and a numeric special flag
''' paired with a time string. Callers fill them through constructors or properties; no logic links
''' the three classes.
''' </summary>
Public Class WeekSchedule
    Public Property Sun As String
    Public Property Mon As String
    Public Property Tue As String
    Public Property Wed As String
    Public Property Thu As String
    Public Property Fri As String
    Public Property Sat As String
    ''' <summary>
    ''' Leaves every day Nothing so properties can be set one by one afterwards.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Arguments map in order from Sun (s1) to Sat (s7).
    ''' </summary>
    Public Sub New(ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String, ByVal s5 As String, ByVal s6 As String, ByVal s7 As String)
        Sun = s1
        Mon = s2
        Tue = s3
        Wed = s4
        Thu = s5
        Fri = s6
        Sat = s7
    End Sub
End Class

Public Class T_YearP
    Public Property PrintIndex As Integer
    Public PrintNO As Integer
    Public Property MonthName1 As String
    Public Property MonthName2 As String
    Public Property MonthName3 As String
    Public Property MonthName4 As String
    Public Property MonthName5 As String
    Public Property MonthName6 As String
    Public Property Mon1 As String
    Public Property Mon2 As String
    Public Property Mon3 As String
    Public Property Mon4 As String
    Public Property Mon5 As String
    Public Property Mon6 As String
    ''' <summary>
    ''' Only the two counters are set; month labels and Mon1 to Mon6 stay Nothing.
    ''' </summary>
    Public Sub New(ByVal i0 As Integer, ByVal i1 As Integer)
        PrintIndex = i0
        PrintNO = i1
    End Sub
    ''' <summary>
    ''' flg picks the half-year: with flg 0 the labels run 1月 to 6月, with flg 1 MonthName3 is (3 +
    ''' 6) &amp; "月" = "9月".
    ''' </summary>
    Public Sub New(ByVal i0 As Integer, ByVal i1 As Integer, ByVal flg As Integer)
        PrintIndex = i0
        PrintNO = i1
        MonthName1 = (1 + flg * 6) & "月"
        MonthName2 = (2 + flg * 6) & "月"
        MonthName3 = (3 + flg * 6) & "月"
        MonthName4 = (4 + flg * 6) & "月"
        MonthName5 = (5 + flg * 6) & "月"
        MonthName6 = (6 + flg * 6) & "月"
    End Sub
    ''' <summary>
    ''' PrintNO is never set here, so it stays 0.
    ''' </summary>
    Public Sub New(ByVal i0 As Integer, ByVal n1 As String, ByVal n2 As String, ByVal n3 As String, ByVal n4 As String, ByVal n5 As String, ByVal n6 As String,
                   ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String, ByVal s5 As String, ByVal s6 As String)
        PrintIndex = i0
        MonthName1 = n1
        MonthName2 = n2
        MonthName3 = n3
        MonthName4 = n4
        MonthName5 = n5
        MonthName6 = n6

        Mon1 = s1
        Mon2 = s2
        Mon3 = s3
        Mon4 = s4
        Mon5 = s5
        Mon6 = s6
    End Sub
End Class
Public Class T_SpecialP
    Public Property Special As Integer
    Public Property TimeS As String
    Public Sub New()

    End Sub
    Public Sub New(ByVal s1 As String, ByVal s2 As String)
        ' CInt throws InvalidCastException for non-numeric text such as "abc".
        Special = CInt(s1)
        TimeS = s2

    End Sub
End Class
