Partial Class frmNewKuldemeny
    Inherits System.Windows.Forms.Form

    Public WithEvents editSuly As System.Windows.Forms.TextBox
    Public WithEvents cbK_UV As System.Windows.Forms.CheckBox
    Public WithEvents editK_UV As System.Windows.Forms.TextBox
    Public WithEvents frameK_UV As System.Windows.Forms.GroupBox
    Public WithEvents cbK_ENY As System.Windows.Forms.CheckBox
    Public WithEvents editK_ENY As System.Windows.Forms.TextBox
    Public WithEvents frameK_ENY As System.Windows.Forms.GroupBox
    Public WithEvents cbK_AA As System.Windows.Forms.CheckBox
    Public WithEvents cbK_MSZ As System.Windows.Forms.CheckBox
    Public WithEvents cbK_BER As System.Windows.Forms.CheckBox
    Public WithEvents cbK_TER As System.Windows.Forms.CheckBox
    Public WithEvents cbK_TOR As System.Windows.Forms.CheckBox
    Public WithEvents cbK_TEV As System.Windows.Forms.CheckBox
    Public WithEvents cbK_SKZ As System.Windows.Forms.CheckBox
    Public WithEvents cbK_UK As System.Windows.Forms.CheckBox
    Public WithEvents labelStep2 As System.Windows.Forms.Label
    Public WithEvents labelSzallitmanyDij As System.Windows.Forms.Label
    Public WithEvents Labelszdij As System.Windows.Forms.Label
    Public WithEvents LabelDijszam As System.Windows.Forms.Label
    Public WithEvents lbBruttoNetto As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Labeladij As System.Windows.Forms.Label
    Public WithEvents labelAlapdij As System.Windows.Forms.Label
    Public WithEvents Labeltdij As System.Windows.Forms.Label
    Public WithEvents labelSzolgdij As System.Windows.Forms.Label
    Public WithEvents Labelodij As System.Windows.Forms.Label
    Public WithEvents labelOsszesen As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents frameDijszamitas As System.Windows.Forms.GroupBox
    Public WithEvents btnOKandNew As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
End Class
