Partial Class FormSearchBank
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelBankSj As System.Windows.Forms.Panel
    Friend WithEvents RadioBankSj0 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankSj1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBankAgc As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSearchMsg17 As System.Windows.Forms.Label
    Friend WithEvents ComboBankDeEmphasis As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSearchMsg16 As System.Windows.Forms.Label
    Friend WithEvents ComboBankLpf As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSearchMsg15 As System.Windows.Forms.Label
    Friend WithEvents ComboBankHpf As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSearchMsg14 As System.Windows.Forms.Label
    Friend WithEvents ComboBankIfbw As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSearchMsg12 As System.Windows.Forms.Label
    Friend WithEvents LabelSearchMsg18 As System.Windows.Forms.Label
    Friend WithEvents PanelBankAu As System.Windows.Forms.Panel
    Friend WithEvents RadioBankAu0 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankAu1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBankText As System.Windows.Forms.TextBox
    Friend WithEvents TextBankHFreq As System.Windows.Forms.TextBox
    Friend WithEvents TextBankLFreq As System.Windows.Forms.TextBox
    Friend WithEvents LabelSearchMsg10 As System.Windows.Forms.Label
    Friend WithEvents LabelSearchMsg9 As System.Windows.Forms.Label
    Friend WithEvents LabelSearchMsg8 As System.Windows.Forms.Label
    Friend WithEvents LabelSearchMsg2 As System.Windows.Forms.Label
    Friend WithEvents LabelSearchMsg7 As System.Windows.Forms.Label
    Friend WithEvents ComboBankHzStep As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSearchMsg5 As System.Windows.Forms.Label
    Friend WithEvents LabelSearchMsg6 As System.Windows.Forms.Label
    Friend WithEvents LabelSearchMsg4 As System.Windows.Forms.Label
    Friend WithEvents LabelSearchMsg3 As System.Windows.Forms.Label
    Friend WithEvents PanelBankMode As System.Windows.Forms.Panel
    Friend WithEvents RadioBankMode7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankMode6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankMode5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankMode4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankMode0 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelBankAtt As System.Windows.Forms.Panel
    Friend WithEvents RadioBankAttAuto As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankAtt30 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBankAtt20 As System.Windows.Forms.RadioButton
End Class
