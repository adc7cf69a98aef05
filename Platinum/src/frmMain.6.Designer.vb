Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkOneYearWarranty As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecialDepartmental As System.Windows.Forms.CheckBox
    Friend WithEvents lblSolar As System.Windows.Forms.Label
    Friend WithEvents mskDoubleOccupancyCoaches As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDOC As System.Windows.Forms.Label
    Friend WithEvents mskNoofFourseat As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblFourSeater As System.Windows.Forms.Label
    Friend WithEvents mskNoOfDoubleDeck As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDoubleD As System.Windows.Forms.Label
    Friend WithEvents mskNoOfTripleSeater As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblTriplseater As System.Windows.Forms.Label
    Friend WithEvents mskNoOfDesignatedTaxis As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDesignated As System.Windows.Forms.Label
    Friend WithEvents mskOneCab As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblOneCab As System.Windows.Forms.Label
    Friend WithEvents mskNoOfCoaches As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblCoaches As System.Windows.Forms.Label
End Class
