Partial Class Form_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox_vxod_24h_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_silent_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr8_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr7_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr6_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr5_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr4_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr3_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr2_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_vxod_gr1_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_vxod_gr_ext0 As System.Windows.Forms.Label
    Friend WithEvents Label_input_ext0 As System.Windows.Forms.Label
    Friend WithEvents TabPage_ext0_output As System.Windows.Forms.TabPage
    Friend WithEvents Label_check_group_ext0 As System.Windows.Forms.Label
    Friend WithEvents Label_wired_vxod_ext0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_invert_output_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_output_group_armed_ext0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_output_gr8_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr7_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr6_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr5_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr4_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr3_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr2_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_output_gr1_ext0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_output_group_trevoga_ext0 As System.Windows.Forms.Label
    Friend WithEvents TextBox_output_len_ext0 As System.Windows.Forms.TextBox
    Friend WithEvents Label_output_len_ext0 As System.Windows.Forms.Label
    Friend WithEvents Label_output_function_ext0 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_out_function_ext0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_output_ext0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_ext0_out_active As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_in_active As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_ext0_in_active As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_out_active As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_socket_timetable As System.Windows.Forms.ComboBox
    Friend WithEvents Label_socket_timetable As System.Windows.Forms.Label
    Friend WithEvents Label_tcp_server As System.Windows.Forms.Label
    Friend WithEvents TextBox_tcp_server As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_ibutton_multimode As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_output_timetable_ext As System.Windows.Forms.ComboBox
    Friend WithEvents Label_output_timetable_ext As System.Windows.Forms.Label
    Friend WithEvents GroupBox_acc As System.Windows.Forms.GroupBox
End Class
