Namespace My

    Partial Friend Class MyApplication

        'プロジェクトリストをメインフォームとして起動する
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PROP.FrmPjListMain
        End Sub

    End Class

End Namespace
