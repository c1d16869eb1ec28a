''' <summary>
''' Print preview: shows the report that PrintMode chooses until the window is closed.
''' </summary>
Friend Class Form_Preview

    Private Sub Form_Preview_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '印刷範囲情報をセット
        SetPrintParam(ReportViewer1, RepBindingSource)
        'レポートを表示
        ReportViewer1.RefreshReport()
    End Sub

End Class
