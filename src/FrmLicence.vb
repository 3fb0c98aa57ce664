''' <summary>
''' Checks an entered licence key: on a match it calls SetLicence on TcLCD.exe in G_Dir, sets
''' G_Licence to 9 and closes; otherwise it shows an error and stays open.
''' </summary>
Public Class FrmLicence

    Private Sub ComCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComCancel.Click
        Me.Close()
    End Sub

    Private Sub ComRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComRegist.Click
        ' Only leading and trailing spaces are removed before the comparison.
        If Trim(TxtLicence.Text) = "ZERO0921919IQUYO2620FAKUOKA999" Then
            Dim ret As Integer = SetLicence(G_Dir & "\TcLCD.exe")
            G_Licence = 9
            MsgBox("ライセンスが確認できました。正規版で、ご使用頂けます。", MsgBoxStyle.OkOnly, "PROP")
            Me.Close()
        Else
            MsgBox("ライセンスキーが違います。ご確認下さい。", MsgBoxStyle.Critical, "PROP")
        End If
    End Sub
End Class
