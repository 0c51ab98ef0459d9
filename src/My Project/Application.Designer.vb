Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CS_CheckStock_MC3100_WCF.Form1
        End Sub
    End Class
End Namespace
