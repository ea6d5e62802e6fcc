Partial Class Log_Entry
    Inherits System.Windows.Forms.Form

    Friend WithEvents TBdp1s As TimeBox.TimeBox
    Friend WithEvents TBifr As TimeBox.TimeBox
    Friend WithEvents TBnav As TimeBox.TimeBox
    Friend WithEvents TBother As TimeBox.TimeBox
End Class
