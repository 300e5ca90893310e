Partial Class Form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox_vxod_24h As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_silent As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_vxod_gr As System.Windows.Forms.Label
    Friend WithEvents Label_vxod_delay As System.Windows.Forms.Label
    Friend WithEvents ComboBox_vxod_delay As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_vxod_no As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_vxod_ok As System.Windows.Forms.TextBox
    Friend WithEvents Label_vxod_no As System.Windows.Forms.Label
    Friend WithEvents Label_vxod_ok As System.Windows.Forms.Label
    Friend WithEvents TextBox_vxod_low As System.Windows.Forms.TextBox
    Friend WithEvents Label_vxod_low As System.Windows.Forms.Label
    Friend WithEvents TextBox_radio_name As System.Windows.Forms.TextBox
    Friend WithEvents Label_radio_name As System.Windows.Forms.Label
    Friend WithEvents Label_radio_delay As System.Windows.Forms.Label
    Friend WithEvents ComboBox_radio_delay As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_radio_24h As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_silent As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_gr7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_gr6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_gr5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_gr4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_radio_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_radio_gr As System.Windows.Forms.Label
    Friend WithEvents TextBox_radio_code As System.Windows.Forms.TextBox
    Friend WithEvents Label_radio_code As System.Windows.Forms.Label
    Friend WithEvents TextBox_radio_Tn As System.Windows.Forms.TextBox
    Friend WithEvents Label_radio_Tn As System.Windows.Forms.Label
    Friend WithEvents TextBox_radio_Tmax As System.Windows.Forms.TextBox
    Friend WithEvents Label_radio_Tmax As System.Windows.Forms.Label
    Friend WithEvents TextBox_radio_Tmin As System.Windows.Forms.TextBox
    Friend WithEvents Label_radio_Tmin As System.Windows.Forms.Label
    Friend WithEvents TextBox_termo_Tn As System.Windows.Forms.TextBox
    Friend WithEvents Label_termo_Tn As System.Windows.Forms.Label
    Friend WithEvents TextBox_termo_Tmax As System.Windows.Forms.TextBox
    Friend WithEvents Label_termo_Tmax As System.Windows.Forms.Label

End Class
