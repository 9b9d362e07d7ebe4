Namespace AlroNex
Partial Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cboMailTemplates As ComboBox
    Friend WithEvents lblSignature As Label
    Friend WithEvents lblAdresse As Label
    Friend WithEvents gpAdresse As GroupBox
    Friend WithEvents txtAdrUser4 As TextBox
    Friend WithEvents chkAdrUser4 As CheckBox
    Friend WithEvents txtAdrUser3 As TextBox
    Friend WithEvents chkAdrUser3 As CheckBox
    Friend WithEvents txtAdrUser2 As TextBox
    Friend WithEvents chkAdrUser2 As CheckBox
    Friend WithEvents txtAdrUser1 As TextBox
    Friend WithEvents chkAdrUser1 As CheckBox
    Friend WithEvents chkAdrFeld8Check As CheckBox
    Friend WithEvents txtAdrFeld8 As TextBox
    Friend WithEvents chkAdrFeld8 As CheckBox
    Friend WithEvents chkAdrFeld7Check As CheckBox
    Friend WithEvents txtAdrFeld7 As TextBox
    Friend WithEvents chkAdrFeld7 As CheckBox
    Friend WithEvents chkAdrFeld6Check As CheckBox
    Friend WithEvents txtAdrFeld6 As TextBox
    Friend WithEvents chkAdrFeld6 As CheckBox
    Friend WithEvents chkAdrFeld5Check As CheckBox
    Friend WithEvents txtAdrFeld5 As TextBox
    Friend WithEvents chkAdrFeld5 As CheckBox
    Friend WithEvents chkAdrFeld4Check As CheckBox
    Friend WithEvents txtAdrFeld4 As TextBox
    Friend WithEvents chkAdrFeld4 As CheckBox
    Friend WithEvents chkAdrFeld3Check As CheckBox
    Friend WithEvents txtAdrFeld3 As TextBox
    Friend WithEvents chkAdrFeld3 As CheckBox
    Friend WithEvents chkAdrFeld2Check As CheckBox
    Friend WithEvents txtAdrFeld2 As TextBox
    Friend WithEvents chkAdrFeld2 As CheckBox
    Friend WithEvents chkAdrFeld1Check As CheckBox
    Friend WithEvents txtAdrFeld1 As TextBox
    Friend WithEvents chkAdrFeld1 As CheckBox
    Friend WithEvents pAllgemein As TabPage
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label8 As Label
    Friend WithEvents CheckEditAutoUpdate As DevExpress.XtraEditors.CheckEdit
End Class
End Namespace
