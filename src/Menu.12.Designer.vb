Partial Class Menu
    Inherits System.Windows.Forms.Form

    Private WithEvents Measure_CheckBox_OffsetOnOff As System.Windows.Forms.CheckBox
End Class
