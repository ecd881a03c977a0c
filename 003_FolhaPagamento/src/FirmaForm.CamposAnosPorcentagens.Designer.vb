Partial Class FirmaForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents porcentagem15TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem14TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem13TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem12TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem11TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem10TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem9TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem8TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem7TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem6TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem5TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents porcentagem1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ano15TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano14TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano13TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano12TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano11TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano10TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano9TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano8TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano7TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano6TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano5TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano3TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ano1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPrevidencia As System.Windows.Forms.TabPage
    Friend WithEvents periodoMomentoExcedeFaltaCheckBox As System.Windows.Forms.CheckBox
End Class
