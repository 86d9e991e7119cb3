Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.NorreLio.QuataRoController.frmMain_Menu
        End Sub

    End Class

End Namespace
