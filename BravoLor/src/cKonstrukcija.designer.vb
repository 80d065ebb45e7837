Partial Class cKonstrukcija
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblTempVlaznost As System.Windows.Forms.Label
    Friend WithEvents lblSmer As System.Windows.Forms.Label
    Friend WithEvents txtSmer As BravoLor.cTextBox
    Friend WithEvents pickSmer As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents pickTempVlaznost As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents gKonstMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PodvojiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPodvoji As System.Windows.Forms.MenuItem
    Friend WithEvents gridSloji As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents gridKonstrukcije As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents mnuQOne As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQAir As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTTerm As System.Windows.Forms.MenuItem
    Friend WithEvents lblQbiss As Global.CustomControl.OrientAbleTextControls.OrientedTextLabel
    Friend WithEvents btnDodajDorvino As System.Windows.Forms.Button
    Friend WithEvents cmDORVINO As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmiQone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmiQair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmiTT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pickSkupinaMat As Syncfusion.Windows.Forms.ButtonAdv

End Class
