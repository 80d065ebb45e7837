Partial Class cCona
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtVlaznost As BravoLor.cTextBox
    Friend WithEvents lblTesnost As System.Windows.Forms.Label
    Friend WithEvents txtTesnost As BravoLor.cTextBox
    Friend WithEvents lblPrezracevanje As System.Windows.Forms.Label
    Friend WithEvents txtPrezracevanje As BravoLor.cTextBox
    Friend WithEvents lblEnota6 As System.Windows.Forms.Label
    Friend WithEvents lblVlaznost As System.Windows.Forms.Label
    Friend WithEvents lblSteviloIzmenjav As System.Windows.Forms.Label
    Friend WithEvents lblKolicinaZraka As System.Windows.Forms.Label
    Friend WithEvents lblImenjave50Pa As System.Windows.Forms.Label
    Friend WithEvents lblLega As System.Windows.Forms.Label
    Friend WithEvents lblZavetrovanost As System.Windows.Forms.Label
    Friend WithEvents lblIzkoristekVracanja As System.Windows.Forms.Label
    Friend WithEvents txtIzmenjavaZraka As BravoLor.cTextBox
    Friend WithEvents lblEnotaIzmenjavaZ As System.Windows.Forms.Label
    Friend WithEvents txtKolicinaZraka As BravoLor.cTextBox
    Friend WithEvents lblKolicinaZrakaEnota As System.Windows.Forms.Label
    Friend WithEvents lblIzmenjavaZraka50Enota As System.Windows.Forms.Label
    Friend WithEvents txtIzmenjavaZraka50 As BravoLor.cTextBox
    Friend WithEvents txtLega As BravoLor.cTextBox
    Friend WithEvents txtZavetrovanost As BravoLor.cTextBox
    Friend WithEvents lblIzkoristekVracanjaEnota As System.Windows.Forms.Label
    Friend WithEvents pickNamembnost As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickZavetrovanost As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickLega As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickPrezracevanje As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickcNacin As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickCona As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickTesnost As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pickIzmenjava As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents calcViri As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents calcTemp As Syncfusion.Windows.Forms.ButtonAdv

    Friend WithEvents calcTempP As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblEnotaTempP As System.Windows.Forms.Label
    Friend WithEvents txtNotranjaTempP As BravoLor.cTextBox
    Friend WithEvents lblNotranjaTempP As System.Windows.Forms.Label
    Friend WithEvents pickIzmenjavaP As Syncfusion.Windows.Forms.ButtonAdv

    Friend WithEvents lblEnotaIzmenjavaZP As System.Windows.Forms.Label
    Friend WithEvents txtIzmenjavaZrakaP As BravoLor.cTextBox
    Friend WithEvents lblSteviloIzmenjavP As System.Windows.Forms.Label
    Friend WithEvents lblKolicinaZrakaEnotaP As System.Windows.Forms.Label
    Friend WithEvents txtKolicinaZrakaP As BravoLor.cTextBox
    Friend WithEvents lblKolicinaZrakaP As System.Windows.Forms.Label
    Friend WithEvents lblNotranjiViriP As System.Windows.Forms.Label
    Friend WithEvents calcViriP As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblEnota5P As System.Windows.Forms.Label
    Friend WithEvents txtNotranjiViriP As BravoLor.cTextBox
    Friend WithEvents lblEnota7 As System.Windows.Forms.Label
    Friend WithEvents lblPred As System.Windows.Forms.Label
    Friend WithEvents pickPred As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents pnlPred As System.Windows.Forms.Panel
    Friend WithEvents rbpn As System.Windows.Forms.RadioButton
    Friend WithEvents rbpd As System.Windows.Forms.RadioButton
    Friend WithEvents txtSirina As BravoLor.cTextBox
    Friend WithEvents lblSirina As System.Windows.Forms.Label
    Friend WithEvents lblEnotaSirina As System.Windows.Forms.Label
    Friend WithEvents txtIzkoristekVracanja As BravoLor.cTextBox
    Friend WithEvents txtDolzina As BravoLor.cTextBox
    Friend WithEvents lblDolzina As System.Windows.Forms.Label
    Friend WithEvents lblStStanovanj As System.Windows.Forms.Label
    Friend WithEvents txtStStanovanj As BravoLor.cTextBox
    Friend WithEvents txtStEtaz As BravoLor.cTextBox
    Friend WithEvents lblStEtaz As System.Windows.Forms.Label
    Friend WithEvents gridCone As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents calcNeto As Syncfusion.Windows.Forms.ButtonAdv
    Friend WithEvents lblEnotaDolzina As System.Windows.Forms.Label

End Class
