Partial Class Form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox_brelok_home_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_home_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_brelok_home As System.Windows.Forms.Label
    Friend WithEvents CheckBox_brelok_disarm_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_disarm_gr7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_disarm_gr6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_disarm_gr5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_disarm_gr4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_disarm_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_disarm_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_disarm_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_brelok_Disarm As System.Windows.Forms.Label
    Friend WithEvents CheckBox_brelok_arm_gr8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_arm_gr7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_arm_gr6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_arm_gr5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_arm_gr4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_arm_gr3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_arm_gr2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_brelok_arm_gr1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_brelok_Arm As System.Windows.Forms.Label
    Friend WithEvents Label_midalio_kb_code As System.Windows.Forms.Label
    Friend WithEvents TextBox_midalio_kb_code As System.Windows.Forms.TextBox
    Friend WithEvents Label_port2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Port2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Server2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_server2 As System.Windows.Forms.Label
    Friend WithEvents Button_stop_state As System.Windows.Forms.Button
    Friend WithEvents Label_ID As System.Windows.Forms.Label
    Friend WithEvents TextBox_ID As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_oxr_vxod_type As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_vxod_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label_vxod_type As System.Windows.Forms.Label
    Friend WithEvents Label_vxod_mode As System.Windows.Forms.Label
    Friend WithEvents ComboBox_vxod_mode As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_kz_obriv_24h As System.Windows.Forms.CheckBox
    Friend WithEvents Label_GSM_level As System.Windows.Forms.Label
    Friend WithEvents Label_tx_code As System.Windows.Forms.Label
    Friend WithEvents TextBox_tx_code As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_owner_code As System.Windows.Forms.TextBox
    Friend WithEvents Label_owner_code As System.Windows.Forms.Label
    Friend WithEvents Label_output_8_state As System.Windows.Forms.Label
    Friend WithEvents Label_output_7_state As System.Windows.Forms.Label
End Class
