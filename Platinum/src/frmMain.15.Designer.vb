Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents bbiMarketingListService As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListServer As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingWebAccess As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListDelAcct As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListSMTP As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListNewsLetter As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListExpiresProfl As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingSMTP As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingServer As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingNewsletter As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingExpiresProfl As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingSendMail As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingLowHosting As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingclosing As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingQuote As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListInvtCode As System.Windows.Forms.Button
    Friend WithEvents bbiAdmin As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingClient As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingSummary As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListClient As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListQuote As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListClosing As System.Windows.Forms.Button
    Friend WithEvents bbiMarketingListLowHosting As System.Windows.Forms.Button
    Friend WithEvents bbiListing As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiListingNewPropose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAccounting As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiDBTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiDBToolsSendMail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiDBToolsByQuery As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiClients As System.Windows.Forms.Label
    Friend WithEvents bbiAppraisal As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbiOpportunity As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPropertySummary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents gcBinder As DevExpress.XtraGrid.GridControl
    Friend WithEvents bbiSecurity As System.Windows.Forms.Button
    Friend WithEvents bbiSecurityUsers As System.Windows.Forms.Button
    Friend WithEvents bbiSecurityRoles As System.Windows.Forms.Button
End Class
