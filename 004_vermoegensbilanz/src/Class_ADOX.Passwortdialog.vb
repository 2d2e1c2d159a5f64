' Declares ShowPwDialog; CreateJetDB treats only an OK result from it as a confirmed password.
Partial Public Class Class_ADOX
    Friend Function ShowPwDialog(ByVal Owner As Form) As System.Windows.Forms.DialogResult

    End Function
End Class
