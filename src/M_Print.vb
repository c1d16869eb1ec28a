' Prepares a ReportViewer for printing by picking an embedded report definition and data table
' from the shared PrintMode, then building report parameters from module-level print settings.
' Weekly and special printouts share one helper for circuit, program and output spec, while the
' yearly branch adds its own circuit, year and label.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports SelleMex.M_Definition
Imports SelleMex.M_Data
Module M_Print
    Public Sub SetPrintParam(rv As ReportViewer, bs As BindingSource)
        Dim listRepParam As New List(Of ReportParameter)
        Dim setCommonParam = Sub()
                                 ' 回路名,プログラム名,出力仕様
                                 listRepParam.Add(New ReportParameter("paramCircuit", "回路" & CStr(PrintCircuitNO)))
                                 listRepParam.Add(New ReportParameter("paramProgram", PrintProgram))
                                 ' Choose is 1-based on Mode, and modes 1 and 4 give the same
                                 ' text, so Mode 2 with PrintPulse 5 yields "チャイム起動時間 5秒前".
                                 Dim currentMode As String = Choose(CircuitMode(PrintCircuitNO).Mode, "出力時間", "チャイム起動時間", "終了時刻", "出力時間")
                                 Dim currentTime As String = Choose(CircuitMode(PrintCircuitNO).Mode, "秒幅", "秒前", "秒", "秒幅")
                                 listRepParam.Add(New ReportParameter("paramSpec", currentMode & " " & CStr(PrintPulse) & currentTime))
                             End Sub
        ' A mode matching no case leaves report and data source unchanged and applies an empty
        ' list.
        Select Case PrintMode
            Case MODE_PRINT.WeekP
                rv.LocalReport.ReportEmbeddedResource = "SelleMex.DataReportWeek.rdlc"
                bs.DataSource = T_WeekPTable
                setCommonParam()
                listRepParam.Add(New ReportParameter("paramProgramSpec", "週間プログラム"))
            Case MODE_PRINT.SpecialP
                rv.LocalReport.ReportEmbeddedResource = "SelleMex.DataReportSpecial.rdlc"
                bs.DataSource = T_SpecialPTable
                setCommonParam()
                listRepParam.Add(New ReportParameter("paramProgramSpec", "特殊プログラム"))
            Case MODE_PRINT.YearP
                rv.LocalReport.ReportEmbeddedResource = "SelleMex.DataReportYear.rdlc"
                bs.DataSource = T_YearPTable
                ' 回路名,年度,プログラム名,出力仕様
                listRepParam.Add(New ReportParameter("paramCircuit", "回路" & CStr(PrintCircuitNO)))
                listRepParam.Add(New ReportParameter("paramYear", PrintYearString))
                listRepParam.Add(New ReportParameter("paramProgramSpec", "年間プログラム"))
        End Select
        ' This runs after the report definition is chosen, so each parameter name must exist in
        ' that report.
        rv.LocalReport.SetParameters(listRepParam)
    End Sub

End Module
