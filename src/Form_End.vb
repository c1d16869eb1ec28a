''' <summary>
''' Closing screen, shown modal by Form_Main just before the program ends. It closes itself when
''' Timer_Close ticks.
''' </summary>
Friend Class Form_End

    Private Sub Timer_Close_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer_Close.Tick
        Timer_Close.Stop()
        Me.Close()
    End Sub

End Class
