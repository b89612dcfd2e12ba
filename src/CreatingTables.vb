''' <summary>
''' The splash that frmNumpad shows (modally) on the first run, before it creates the database. It
''' closes itself a moment after it appears, so the first run carries on.
''' </summary>
Public Class CreatingTables

    Private Sub CreatingTables_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then timerClose.Start()
    End Sub

    Private Sub timerClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerClose.Tick
        timerClose.Stop()
        Me.Close()
    End Sub
End Class
