' Warns with a critical message box in the already running copy whenever the application is
' launched again.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_StartupNextInstance(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' The message says the same process is already running and duplicate launches are
            ' forbidden.
            MsgBox("既に同じ処理が実行されています。二重起動は禁止されています。", MsgBoxStyle.Critical, "PTプログラム作成")
        End Sub

    End Class

End Namespace
