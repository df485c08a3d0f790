Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton34 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckEdit29 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents SimpleButton35 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit30 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl23 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton36 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit31 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl24 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PictureEdit8 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton37 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton38 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton39 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton40 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl25 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents ProgressBarControl3 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents ProgressBarControl5 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents ProgressBarControl4 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents PerformanceCounter1 As System.Diagnostics.PerformanceCounter
    Friend WithEvents PanelControl26 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl28 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl27 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl29 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ProgressBarControl6 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents PanelControl30 As DevExpress.XtraEditors.PanelControl

End Class
