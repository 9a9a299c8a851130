Namespace My
    Partial Friend Class MyApplication
        ' The application framework starts here and shows PCStoreMain as the main form.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PCStoreIT.PCStoreMain
        End Sub
    End Class
End Namespace
