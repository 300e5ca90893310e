Partial Class Form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox_vxod_delay_ext As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_vxod_proxodnoi_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_kz_obriv_24h_ext As System.Windows.Forms.CheckBox
    Friend WithEvents Label_vxod_mode_ext As System.Windows.Forms.Label
    Friend WithEvents ComboBox_vxod_mode_ext As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_vxod_type_ext As System.Windows.Forms.ComboBox
    Friend WithEvents Label_vxod_type_ext As System.Windows.Forms.Label
    Friend WithEvents CheckBox_ring_vxod_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_sms_vxod_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_norma_event_ext As System.Windows.Forms.CheckBox
    Friend WithEvents Label_invert_ext As System.Windows.Forms.Label
    Friend WithEvents ComboBox_invert_ext As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_vxod_timeout_ext As System.Windows.Forms.TextBox
    Friend WithEvents Label_vxod_timeout_ext As System.Windows.Forms.Label
    Friend WithEvents TextBox_filtr_len_ext As System.Windows.Forms.TextBox
    Friend WithEvents Label_filtr_len_ext As System.Windows.Forms.Label
    Friend WithEvents TextBox_vxod_no_ext As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_vxod_ok_ext As System.Windows.Forms.TextBox
    Friend WithEvents Label_vxod_no_ext As System.Windows.Forms.Label
    Friend WithEvents Label_vxod_ok_ext As System.Windows.Forms.Label
    Friend WithEvents Label_vxod_delay_ext As System.Windows.Forms.Label
    Friend WithEvents CheckBox_vxod_24h_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_silent_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr8_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr7_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr6_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr5_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr4_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr3_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr2_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr1_ext As System.Windows.Forms.CheckBox
    Friend WithEvents Label_vxod_gr_ext As System.Windows.Forms.Label
    Friend WithEvents Label_input_ext As System.Windows.Forms.Label
    Friend WithEvents TabPage_ext_output As System.Windows.Forms.TabPage
    Friend WithEvents Label_wired_vxod_ext As System.Windows.Forms.Label
    Friend WithEvents CheckBox_invert_output_ext As System.Windows.Forms.CheckBox
    Friend WithEvents Label_output_group_armed_ext As System.Windows.Forms.Label
    Friend WithEvents CheckBox_output_gr8_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr7_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr6_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr5_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr4_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr3_ext As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr2_ext As System.Windows.Forms.CheckBox
End Class
