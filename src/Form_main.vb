' Holds the form's global state and the fixed tables that describe the device it configures. The
' instance fields keep the network client, the serial-port wrapper, log and load file names, the
' device's identity strings and counters. Most constants are byte offsets into a configuration
' image, and each table's size follows from the item counts declared further down. A second set
' numbers small index slots for owner phones, sensors, keys and groups. The rest are event codes,
' link mode codes with one-letter commands, status-panel geometry and a registry subkey name.
Imports Microsoft.Win32
Imports System.Threading
Imports System.Threading.Timer
Imports System.Xml.Serialization
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Text.RegularExpressions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "global vars"
    Const Ver_Date = "18.10.2018"

    'config variables

    Const FTP_USERNAME = "device"  'user name
    Const FTP_PASSWORD = "YOUR_FTP_PASSWORD"  'user password

    ''' <summary>
    ''' Connection object of the ConnectedClient type, held per form instance.
    ''' </summary>
    Private connClient As ConnectedClient

    Private Const END_OF_LINE As String = ControlChars.CrLf 'End of line

    ''' <summary>
    ''' The prefix and COMMAND_END are the two delimiters of a command string. Anything that builds
    ''' or parses commands must use both together.
    ''' </summary>
    Private Const COMMAND_PREF As String = "COMMAND:" 'command prefix
    Private Const COMMAND_END As String = ";" 'end command symbol

    ''' <summary>
    ''' Four distinct codes, 0 to 3, for kinds of GUI update. New kinds need a value outside this
    ''' set.
    ''' </summary>
    Private Const REMOVE_CLIENT_GUI As Integer = 0
    Private Const APPEND_OUTPUT As Integer = 1
    Private Const APPEND_INFO As Integer = 2
    Private Const REFRESH_GUI As Integer = 3

    ''' <summary>
    ''' Running counters for sensors, extension boards and timetable blocks. Each is an instance
    ''' field that keeps its value between calls.
    ''' </summary>
    Private sensor As Integer 'ds1820 and radio counter
    Private board As Integer  'ext board counter
    Private block As Integer  'timetable counter

    ''' <summary>
    ''' Serial-port wrapper of the COM_port type, separate from connClient.
    ''' </summary>
    Private port As COM_port ' class com_port

    Private File_Name_log As String
    Private File_Name_load As String

    ''' <summary>
    ''' Device identity strings for IMEI, hardware version and software version. They are kept as
    ''' text.
    ''' </summary>
    Private IMEI As String  ' imei номер
    Private HW As String    ' версия железки
    Private SW As String    ' версия программы

    Private Mode As Integer

    ''' <summary>
    ''' &amp;H800 is 2048 bytes. Config_len below is four of these pages plus one byte.
    ''' </summary>
    Const PAGE_SIZE As Integer = &H800 ' 2048 byte page

    ''' <summary>
    ''' Eight inputs × two texts × 32 bytes = 512, so slots of this size from vxod_start_address
    ''' fill &amp;H000 to &amp;H1FF, up to OWNER_NAME_START.
    ''' </summary>
    Const max_vxod_text_len As Integer = 32 'max symbol inside inputs name 
    Const len_text As Integer = 14 ' max unicode symbol inside input name 

    'ext board
    Const max_ext_vxod_text_len As Integer = 16 'max symbol inside extension inputs name 
    Const ext_len_text As Integer = 14 ' max unicode symbol inside extension input name 

    Const ext0_len_text As Integer = 14 ' max unicode symbol inside extension input name 

    Const vxod_start_address As Integer = &H0000 ' vxod start address

    ''' <summary>
    ''' Owner names take owner_max × OWNER_NAME_LEN = 8 × 16 = 128 bytes, from &amp;H200 to
    ''' &amp;H27F, ending just before IBUTTON_OUT_ADDRESS_START.
    ''' </summary>
    Const OWNER_NAME_START As Integer = &H200
    Const OWNER_NAME_LEN As Integer = 16 ' owner name max len
    ''' <summary>
    ''' One less than the 16-byte slot, so the longest name leaves one byte of its slot free.
    ''' </summary>
    Const len_owner_name As Integer = 15 ' max owner name length

    ''' <summary>
    ''' The gap to &amp;H28C is 12 bytes, one per key for IButton_max = 12.
    ''' </summary>
    Const IBUTTON_OUT_ADDRESS_START As Integer = &H280 ' ibutton's output
    Const TIMETABLE_24_1_ADDRESS_START As Integer = &H28C ' start timetable address
    ''' <summary>
    ''' From &amp;H29E to &amp;H31C is 126 bytes, which is 7 × 18. The single timetable before it
    ''' also takes 18 bytes, &amp;H28C to &amp;H29D.
    ''' </summary>
    Const TIMETABLE_24_7_1_ADDRESS_START As Integer = &H29E ' start timetable address
    ''' <summary>
    ''' Eight bytes to &amp;H324, one per output for vyxod_max = 8.
    ''' </summary>
    Const OUTPUT_TIMETABLE_ADDRESS_START As Integer = &H31C
    ''' <summary>
    ''' With adc_max = 3, the output, group and filter tables take one byte per channel. The minimum
    ''' and maximum tables take two bytes per channel: &amp;H32A to &amp;H32F and &amp;H330 to
    ''' &amp;H335.
    ''' </summary>
    Const ADC_OUT_ADDRESS_START As Integer = &H324
    Const ADC_GROUP_ADDRESS_START As Integer = &H327
    Const ADC_V_MIN_ADDRESS_START As Integer = &H32A
    Const ADC_V_MAX_ADDRESS_START As Integer = &H330
    Const ADC_FILTR_ADDRESS_START As Integer = &H336
    ''' <summary>
    ''' Timezone and extra config are single bytes, at &amp;H339 and &amp;H33A. The Wi-Fi password
    ''' starts at &amp;H33B.
    ''' </summary>
    Const TIMEZONE_ADDRESS_START As Integer = &H339 'timezone
    Const EXTRA_CONFIG_ADDRESS_START As Integer = &H33A
    Const PASS_WIFI_ADDRESS_START As Integer = &H33B
    Const pass_wifi_len As Integer = 23

    ''' <summary>
    ''' Event codes 28 to 38 form one contiguous run, mostly alarm/normal pairs. The temperature
    ''' event code further down is 42.
    ''' </summary>
    Const TAMPER_KB1_ALARM_EVENT As Integer = 28
    Const TAMPER_KB1_NORMA_EVENT As Integer = 29

    Const TAMPER_KB2_ALARM_EVENT As Integer = 30
    Const TAMPER_KB2_NORMA_EVENT As Integer = 31

    Const ARMED_EVENT As Integer = 32          ' постановка на охрану
    Const DISARMED_EVENT As Integer = 33          ' снятие с охраны

    Const EXT_POWER_ON_EVENT As Integer = 34
    Const EXT_POWER_OFF_EVENT As Integer = 35

    Const MAIN_POWER_LOW_EVENT As Integer = 36

    Const TAMPER_ALARM_EVENT As Integer = 37
    Const TAMPER_NORMA_EVENT As Integer = 38

    ''' <summary>
    ''' Two bytes per output for ext0_vyxod_max = 8, &amp;H390 to &amp;H39F, as
    ''' EXT_OUTPUT_PULSE_ADDRESS_START uses two per output.
    ''' </summary>
    Const EXT0_OUTPUT_PULSE_ADDRESS_START As Integer = &H390
    ''' <summary>
    ''' Mode and group tables for the ext0 board take eight bytes each, one per output for
    ''' ext0_vyxod_max.
    ''' </summary>
    Const EXT0_OUTPUT_MODE_ADDRESS_START As Integer = &H3B0
    Const EXT0_OUTPUT_GROUP_ADDRESS_START As Integer = &H3B8

    ''' <summary>
    ''' Delay and group tables for the ext0 inputs start eight bytes apart. The group table is
    ''' followed by 24 bytes up to the filter table. Filter and timeout are eight bytes apart, and
    ''' timeout is followed by 24 bytes up to the mode table.
    ''' </summary>
    Const EXT0_VXOD_DELAY_ADDRESS_START As Integer = &H3D0
    Const EXT0_VXOD_GROUP_ADDRESS_START As Integer = &H3D8
    Const EXT0_VXOD_FILTR_LEN_ADDRESS_START As Integer = &H3F0
    Const EXT0_VXOD_TIMEOUT_LEN_ADDRESS_START As Integer = &H3F8
    Const EXT0_VXOD_MODE_ADDRESS_START As Integer = &H410

    ''' <summary>
    ''' The ext0 table spans &amp;H418 to &amp;H41F, one byte per output. EXT1 starts at
    ''' &amp;H430 and EXT2 eight bytes later at &amp;H438.
    ''' </summary>
    Const EXT0_OUTPUT_TIMETABLE_ADDRESS_START As Integer = &H418 'ext board timetable start address
    Const EXT1_OUTPUT_TIMETABLE_ADDRESS_START As Integer = &H430 'ext1 board timetable start address
    Const EXT2_OUTPUT_TIMETABLE_ADDRESS_START As Integer = &H438 'ext2 board timetable start address

    ''' <summary>
    ''' The pulses of expert entries 9 to 16 take two bytes each, &amp;H450 to &amp;H45F. The
    ''' timetable takes one byte for each of entries 1 to 16, &amp;H470 to &amp;H47F.
    ''' </summary>
    Const EXPERT_PULSE_ADDRESS_START As Integer = &H450 'expert start address
    Const EXPERT_TIMETABLE_ADDRESS_START As Integer = &H470 'start timetable address

    ''' <summary>
    ''' The SSID is kept to ssid_wifi_len = 15 characters.
    ''' </summary>
    Const SSID_WIFI_ADDRESS_START As Integer = &H490
    Const ssid_wifi_len As Integer = 15

    ''' <summary>
    ''' The code and number tables take 32 bytes each, one per entry for expert_max = 32. The mode
    ''' table takes 16 bytes, &amp;H520 to &amp;H52F, and the group table takes another 16, up to
    ''' TERMO_NAME_START.
    ''' </summary>
    Const EXPERT_CODE_ADDRESS_START As Integer = &H4E0
    Const EXPERT_NUMBER_ADDRESS_START As Integer = &H500
    Const EXPERT_MODE_ADDRESS_START As Integer = &H520
    Const EXPERT_GROUP_ADDRESS_START As Integer = &H530

    ''' <summary>
    ''' Setpoints run from 5 to 40. NO_TEMPERATURE = 128 lies outside that range, so it cannot clash
    ''' with a valid setpoint.
    ''' </summary>
    Const T_MIN As Integer = 5 'min temperature
    Const T_MAX As Integer = 40 ' max temperature

    Const NO_TEMPERATURE As Integer = 128

    Const TERMO_DS1820_1_EVENT As Integer = 42
    ''' <summary>
    ''' Sensor names take termo_max × 24 = 192 bytes (&amp;HC0), from &amp;H540 to &amp;H5FF, right
    ''' up to IBUTTON_NAME_START.
    ''' </summary>
    Const TERMO_NAME_START As Integer = &H540
    Const TERMO_DS1820_NAME_LEN As Integer = 24
    ''' <summary>
    ''' One less than the 24-byte slot.
    ''' </summary>
    Const len_termo_name As Integer = 23

    ''' <summary>
    ''' Key names take 12 × 16 = 192 bytes, from &amp;H600 to &amp;H6BF, ending where
    ''' RADIO_NAME_START begins.
    ''' </summary>
    Const IBUTTON_NAME_START As Integer = &H600
    Const IBUTTON_NAME_LEN As Integer = 16
    Const len_ibutton_name As Integer = 15


    ''' <summary>
    ''' Radio names take radio_max × 24 = 384 bytes (&amp;H180), from &amp;H6C0 to &amp;H83F.
    ''' ALARM_SMS_INPUT_ADDRESS_START follows at &amp;H840.
    ''' </summary>
    Const RADIO_NAME_START As Integer = &H6C0
    Const RADIO_SENSOR_NAME_LEN As Integer = 24
    Const len_radio_name As Integer = 23

    ''' <summary>
    ''' The input SMS and ring flags are one byte each. The radio SMS and ring fields take two bytes
    ''' each, 16 bits in all, the same as radio_max.
    ''' </summary>
    Const ALARM_SMS_INPUT_ADDRESS_START As Integer = &H840
    Const ALARM_RING_INPUT_ADDRESS_START As Integer = &H841
    Const ALARM_SMS_RF_ADDRESS_START As Integer = &H842 'sms, ring for radio
    Const ALARM_RING_RF_ADDRESS_START As Integer = &H844 'sms, ring for radio

    Const KB_GROUP_ADDRESS_START As Integer = &H846
    Const KB_MIDALIO_GROUP_ADDRESS_START As Integer = &H847
    ''' <summary>
    ''' The three key-fob button group tables are 16 bytes each: &amp;H848, &amp;H858 and &amp;H868,
    ''' up to &amp;H878.
    ''' </summary>
    Const RF_BRELOK_ARM_BUTTON_GROUP_ADDRESS_START As Integer = &H848 'arm/disarm brelok group
    Const RF_BRELOK_DISARM_BUTTON_GROUP_ADDRESS_START As Integer = &H858
    Const RF_BRELOK_HOME_BUTTON_GROUP_ADDRESS_START As Integer = &H868
    ''' <summary>
    ''' The flags sit in a row from &amp;H878, one byte each; the radio freeze flags take two,
    ''' &amp;H87E and &amp;H87F, one bit per sensor. The extension input names start at &amp;H880.
    ''' </summary>
    Const _24H_ADDRESS_START As Integer = &H878
    Const _SMS_ADDRESS_START As Integer = &H879
    Const EXT_TYPE_ADDRESS_START As Integer = &H87A 'extension board type - amperka or midalio
    Const EXPERT_OUT_SYNC_ADDRESS_START As Integer = &H87B
    Const KZ_OBRIV_24H_ADDRESS_START As Integer = &H87C
    Const _1WIRE_FREEZ_ADDRESS_START As Integer = &H87D
    Const RADIO_FREEZ_ADDRESS_START As Integer = &H87E
    ''' <summary>
    ''' Each of the ext_board_max boards stores two texts for each of its ext_input_max inputs, in
    ''' slots of max_ext_vxod_text_len bytes: 4 × 8 × 2 × 16 = 1024 bytes (&amp;H400), from
    ''' &amp;H880 to &amp;HC7F.
    ''' </summary>
    Const EXT_TEXT_ADDRESS_START As Integer = &H880 'ext inputs names

    ''' <summary>
    ''' The multimode key flag takes two bytes, &amp;HCB6 and &amp;HCB7.
    ''' </summary>
    Const IBUTTON_MULTIMODE_ADDRESS_START As Integer = &HCB6    ' multimode ibutton
    ''' <summary>
    ''' Ext0 settings from &amp;HCB8 to &amp;HCC5 are one byte each. VXOD_TYPE is the exception and
    ''' takes two, &amp;HCBE and &amp;HCBF.
    ''' </summary>
    Const EXT0_OUT_ACTIVE_ADDRESS_START As Integer = &HCB8
    Const EXT0_IN_ACTIVE_ADDRESS_START As Integer = &HCB9

    Const EXT0_ACC_CAPACITY_ADDRESS_START As Integer = &HCBA ' acc capacity

    Const EXT0_VXOD_PROXODNOY_ADDRESS_START As Integer = &HCBB
    Const EXT0_ALARM_RING_VXOD_ADDRESS_START As Integer = &HCBC
    Const EXT0_ALARM_SMS_VXOD_ADDRESS_START As Integer = &HCBD
    Const EXT0_VXOD_TYPE_ADDRESS_START As Integer = &HCBE
    Const EXT0_VXOD_NORMA_EVENT_ADDRESS_START As Integer = &HCC0
    Const EXT0_VXOD_SILENT_ADDRESS_START As Integer = &HCC1
    Const EXT0_VXOD_INVERT_ADDRESS_START As Integer = &HCC2
    Const EXT0_VXOD_24H_ADDRESS_START As Integer = &HCC3
    Const EXT0_VXOD_KZ_OBRIV_ADDRESS_START As Integer = &HCC4
    Const EXT0_OUTPUT_INVERT_ADDRESS_START As Integer = &HCC5

    ''' <summary>
    ''' The extension-board tables follow one pattern. Four-byte tables hold one byte per board for
    ''' ext_board_max = 4. Thirty-two-byte tables hold 4 × 8 = 32 bytes, one per input or output
    ''' over all boards.
    ''' </summary>
    Const EXT_VXOD_KZ_OBRIV_ADDRESS_START As Integer = &HCC6
    Const EXT_OUTPUT_INVERT_ADDRESS_START As Integer = &HCCA

    ''' <summary>
    ''' Pulse takes two bytes per output: 4 boards × 8 outputs × 2 = 64 bytes, &amp;HCCE to
    ''' &amp;HD0D.
    ''' </summary>
    Const EXT_OUTPUT_PULSE_ADDRESS_START As Integer = &HCCE
    Const EXT_OUTPUT_MODE_ADDRESS_START As Integer = &HD0E
    Const EXT_OUTPUT_GROUP_ADDRESS_START As Integer = &HD2E

    Const EXT_VXOD_DELAY_ADDRESS_START As Integer = &HD4E
    Const EXT_VXOD_GROUP_ADDRESS_START As Integer = &HD6E
    ''' <summary>
    ''' The 24H table is a four-byte, per-board table, while the filter table after it is 32 bytes.
    ''' </summary>
    Const EXT_VXOD_24H_ADDRESS_START As Integer = &HD8E
    Const EXT_VXOD_FILTR_LEN_ADDRESS_START As Integer = &HD92
    Const EXT_VXOD_SILENT_ADDRESS_START As Integer = &HDB2
    Const EXT_VXOD_INVERT_ADDRESS_START As Integer = &HDB6
    Const EXT_VXOD_NORMA_EVENT_ADDRESS_START As Integer = &HDBA
    ''' <summary>
    ''' Timeout is 32 bytes. The type table is 8 bytes, two per board, and is followed by the
    ''' 32-byte mode table.
    ''' </summary>
    Const EXT_VXOD_TIMEOUT_LEN_ADDRESS_START As Integer = &HDBE
    Const EXT_VXOD_TYPE_ADDRESS_START As Integer = &HDDE
    Const EXT_VXOD_MODE_ADDRESS_START As Integer = &HDE6

    ''' <summary>
    ''' These three one-byte-per-board tables end at &amp;HE11. The single SMS_FIRST byte follows at
    ''' &amp;HE12.
    ''' </summary>
    Const EXT_VXOD_PROXODNOY_ADDRESS_START As Integer = &HE06
    Const EXT_ALARM_RING_VXOD_ADDRESS_START As Integer = &HE0A
    Const EXT_ALARM_SMS_VXOD_ADDRESS_START As Integer = &HE0E

    Const SMS_FIRST_ADDRESS_START As Integer = &HE12
    Const VXOD_PROXODNOY_ADDRESS_START As Integer = &HE13
    ''' <summary>
    ''' This field takes two bytes, &amp;HE14 and &amp;HE15.
    ''' </summary>
    Const RADIO_PROXODNOY_ADDRESS_START As Integer = &HE14
    Const DO_NOTHING_BY_CALL_ADDRESS_START As Integer = &HE16
    ''' <summary>
    ''' Radio outputs take 16 bytes, one per sensor. DS1820 outputs take 8 bytes, one per sensor, up
    ''' to &amp;HE2F.
    ''' </summary>
    Const RADIO_SENSOR_OUT_ADDRESS_START As Integer = &HE17 'radio output
    Const DS1820_SENSOR_OUT_ADDRESS_START As Integer = &HE27
    ''' <summary>
    ''' The GPRS user name and password fields get 32 bytes each.
    ''' </summary>
    Const GPRS_USERNAME_ADDRESS_START As Integer = &HE2F
    Const GPRS_PASSWORD_ADDRESS_START As Integer = &HE4F

    ''' <summary>
    ''' Owner PINs are four bytes apart. Owner n starts at &amp;HE6F + 4 × (n − 1), so owner 8
    ''' starts at &amp;HE8B and the block ends at &amp;HE8E.
    ''' </summary>
    Const ARMDISARM_OWNER1_PIN_ADDRESS_START As Integer = &HE6F
    Const ARMDISARM_OWNER2_PIN_ADDRESS_START As Integer = &HE73
    Const ARMDISARM_OWNER3_PIN_ADDRESS_START As Integer = &HE77
    Const ARMDISARM_OWNER4_PIN_ADDRESS_START As Integer = &HE7B
    Const ARMDISARM_OWNER5_PIN_ADDRESS_START As Integer = &HE7F
    Const ARMDISARM_OWNER6_PIN_ADDRESS_START As Integer = &HE83
    Const ARMDISARM_OWNER7_PIN_ADDRESS_START As Integer = &HE87
    Const ARMDISARM_OWNER8_PIN_ADDRESS_START As Integer = &HE8B

    Const SOCKET_CODE_ADDRESS_START As Integer = &HE8F
    ''' <summary>
    ''' Input mode and input type take eight bytes each, one per input for input_max = 8.
    ''' </summary>
    Const VXOD_MODE_ADDRESS_START As Integer = &HE90

    Const VXOD_TYPE_ADDRESS_START As Integer = &HE98

    Const OXR_INPUT_TYPE_ADDRESS_START As Integer = &HEA0
    Const _RING_ADDRESS_START As Integer = &HEA1
    ''' <summary>
    ''' The play field spans 14 bytes and the record field 18 bytes.
    ''' </summary>
    Const PLAY_END_ADDRESS_START As Integer = &HEA2
    Const RECORD_END_ADDRESS_START As Integer = &HEB0
    Const DEVICE_ID_ADDRESS_START As Integer = &HEC2
    ''' <summary>
    ''' Server 2 gets 32 bytes and port 2 gets 16, the same spacing as SERVER_1 and PORT_1 further
    ''' down.
    ''' </summary>
    Const SERVER_2_ADDRESS_START As Integer = &HEC6
    Const PORT_2_ADDRESS_START As Integer = &HEE6
    ''' <summary>
    ''' From &amp;HEF6 to GPRS_PROTOCOL is four bytes. From FORCE_PIN to FRAUD_SMS is also four.
    ''' </summary>
    Const ARM_DISARM_PIN_ADDRESS_START As Integer = &HEF6 'ARM Disarm PIN1-2 address
    Const GPRS_PROTOCOL_ADDRESS_START As Integer = &HEFA
    Const FORCE_PIN_ADDRESS_START As Integer = &HEFB
    Const FRAUD_SMS_ADDRESS_START As Integer = &HEFF
    ''' <summary>
    ''' Hysteresis takes 16 bytes for radio sensors and 8 bytes for DS1820 sensors, one per sensor
    ''' each.
    ''' </summary>
    Const RF_TERMO_HYST_ADDRESS_START As Integer = &HF00 'ведомые датчики термо
    Const DS1820_HYST_ADDRESS_START As Integer = &HF10 'ведомые датчики термо
    Const INPUT_OBRIV_ADDRESS_START As Integer = &HF18
    Const INPUT_KZ_ADDRESS_START As Integer = &HF19 'входы - КЗ
    Const NO_TIMEOUT_ADDRESS_START As Integer = &HF1A 'no timeout
    Const OUTPUT_BY_CALL_ADDRESS_START As Integer = &HF1B 'output by call
    Const OUTPUT_INVERT_ADDRESS_START As Integer = &HF1C 'invert outputs
    Const ARM_CALLBACK_ADDRESS_START As Integer = &HF1D
    ''' <summary>
    ''' This field takes two bytes, &amp;HF1E and &amp;HF1F.
    ''' </summary>
    Const EXTERNAL_BBP_ADDRESS_START As Integer = &HF1E 'external bbp
    ''' <summary>
    ''' A 12-bit ADC count runs from 0 to 4095. The top count corresponds to this 3.28 V reference.
    ''' </summary>
    Const opora As Double = 3.28 'maximum voltage
    Const max_adc As Integer = 4095 '12bit adc value


    Const GSM_JAMMING_SMS_ADDRESS_START As Integer = &HF20
    Const JAMMING_BEEP_ADDRESS_START As Integer = &HF21

    ''' <summary>
    ''' Output modes take eight bytes, one per output.
    ''' </summary>
    Const OUTPUT_MODE_ADDRESS_START As Integer = &HF22 ' режим выхода

    Const SMS_NOT_OWNER_DENIED_ADDRESS_START As Integer = &HF2A
    Const DTMF_NOT_OWNER_DENIED_ADDRESS_START As Integer = &HF2B
    Const SMS_OWNER_DENIED_ADDRESS_START As Integer = &HF2C
    Const DTMF_OWNER_DENIED_ADDRESS_START As Integer = &HF2D

    ''' <summary>
    ''' The USSD field occupies 20 bytes, up to &amp;HF42. Balance_len is one less than that.
    ''' </summary>
    Const BALANCE_USSD_ADDRESS_START As Integer = &HF2E
    Const Balance_len As Integer = 19

    Const BALANCE_LEVEL_ADDRESS_START As Integer = &HF42

    Const OUTPUT_GROUP_ADDRESS_START As Integer = &HF44


    ''' <summary>
    ''' Output timeouts take 16 bytes, two per output for vyxod_max = 8.
    ''' </summary>
    Const OUTPUT_TIME_OUT_LEN_ADDRESS_START As Integer = &HF4C
    Const INPUT_MAIN_POWER_FILTR_LEN_ADDRESS_START As Integer = &HF5C
    Const INPUT_EXT_POWER_FILTR_LEN_ADDRESS_START As Integer = &HF5E
    ''' <summary>
    ''' The input filter table takes 32 bytes. The wire timeout table that follows takes 16 bytes,
    ''' and the radio timeout table takes another 16.
    ''' </summary>
    Const INPUT_FILTR_LEN_ADDRESS_START As Integer = &HF60
    Const WIRE_TIME_OUT_LEN_ADDRESS_START As Integer = &HF80
    Const RF_TIME_OUT_LEN_ADDRESS_START As Integer = &HF90
    ''' <summary>
    ''' APN, server and port slots are 32, 32 and 16 bytes. Their limits, &amp;H1F = 31, 31 and 7,
    ''' are each one byte short of a power of two.
    ''' </summary>
    Const APN_ADDRESS_START As Integer = &HFA0
    Const APN_len As Integer = &H1F
    Const SERVER_1_ADDRESS_START As Integer = &HFC0
    Const Server_len As Integer = &H1F
    Const PORT_1_ADDRESS_START As Integer = &HFE0
    Const Port_len As Integer = 7
    ''' <summary>
    ''' GPRS period and siren timeout take two bytes each. The tamper timeout that follows is one
    ''' byte.
    ''' </summary>
    Const GPRS_PERIOD_ADDRESS_START As Integer = &HFF0 'GPRS period
    Const SIRENA_TIME_OUT_LEN_ADDRESS_START As Integer = &HFF2 ' сирена timeout address
    Const TAMPER_TIME_OUT_LEN_ADDRESS_START As Integer = &HFF4 ' тамппер timeout address
    Const TERMO_24H_ADDRESS_START As Integer = &HFF5
    Const INPUT_TAMPER_FILTR_LEN_ADDRESS_START As Integer = &HFF6
    Const TERMO_SILENT_ADDRESS_START As Integer = &HFF8 'termo input settings
    Const INPUT_INVERT_ADDRESS_START As Integer = &HFF9
    Const INPUT_NORMA_EVENT_ADDRESS_START As Integer = &HFFA
    ''' <summary>
    ''' The last field starts at &amp;HFFC and has four bytes up to &amp;H1000 = 4096, the end of
    ''' the second PAGE_SIZE page.
    ''' </summary>
    Const FLASH_VALIDITY_ADDRESS_START As Integer = &HFFC 'flash validity


    ''' <summary>
    ''' Each owner has eight consecutive phone indices. Owner n's first index is 8n − 7, so owner 8
    ''' starts at 57 and ends at 64.
    ''' </summary>
    Const OWNER1_PHONE_W1 As Integer = 1
    Const OWNER1_PHONE_W2 As Integer = 2
    Const OWNER1_PHONE_W3 As Integer = 3
    Const OWNER1_PHONE_W4 As Integer = 4
    Const OWNER1_PHONE_W5 As Integer = 5
    Const OWNER1_PHONE_W6 As Integer = 6
    Const OWNER1_PHONE_W7 As Integer = 7
    Const OWNER1_PHONE_W8 As Integer = 8

    Const OWNER8_PHONE_W1 As Integer = 57
    Const OWNER8_PHONE_W2 As Integer = 58
    Const OWNER8_PHONE_W3 As Integer = 59
    Const OWNER8_PHONE_W4 As Integer = 60
    Const OWNER8_PHONE_W5 As Integer = 61
    Const OWNER8_PHONE_W6 As Integer = 62
    Const OWNER8_PHONE_W7 As Integer = 63
    Const OWNER8_PHONE_W8 As Integer = 64

    ''' <summary>
    ''' These two indices come right after the last owner-phone index.
    ''' </summary>
    Const PIN_CODE_W1 As Integer = 65
    Const PIN_CODE_W2 As Integer = 66

    Const MODE_FLAGS_W As Integer = 67 'mode_flags content
    Const OUTPUT_STATE_W As Integer = 68 'output state content
    ''' <summary>
    ''' One index per radio sensor: 69 + 15 = 84 for sensor 16.
    ''' </summary>
    Const RADIO_1_MIN_MAX_W As Integer = 69
    Const RADIO_16_MIN_MAX_W As Integer = 84
    ''' <summary>
    ''' Each index carries two owners' groups, so four indices cover owner_max = 8.
    ''' </summary>
    Const OWNER_1_2_GROUP_W As Integer = 85
    Const OWNER_3_4_GROUP_W As Integer = 86
    Const OWNER_5_6_GROUP_W As Integer = 87
    Const OWNER_7_8_GROUP_W As Integer = 88

    Const RADIO_LOOP As Integer = 89
    Const DS1820_LOOP As Integer = 90
    Const IBUTTON_LOOP As Integer = 91


    ''' <summary>
    ''' One index per DS1820 sensor, 92 to 99.
    ''' </summary>
    Const DS1820_1_MIN_MAX_W As Integer = 92
    Const DS1820_8_MIN_MAX_W As Integer = 99

    ''' <summary>
    ''' Each DS1820 sensor has four indices. Sensor n starts at 100 + 4 × (n − 1), so sensor 8
    ''' starts at 128 and the block ends at 131.
    ''' </summary>
    Const START_T_ADDR As Integer = 100
    Const DS1820_1_W1 As Integer = 100

    Const DS1820_1_W2 As Integer = 101
    Const DS1820_1_W3 As Integer = 102
    Const DS1820_1_W4 As Integer = 103

    Const DS1820_8_W1 As Integer = 128
    Const DS1820_8_W2 As Integer = 129
    Const DS1820_8_W3 As Integer = 130
    Const DS1820_8_W4 As Integer = 131

    ''' <summary>
    ''' Each key has three indices. Key n starts at 132 + 3 × (n − 1), so key 12 starts at 165
    ''' (&amp;HA5) and the block ends at &amp;HA7.
    ''' </summary>
    Const START_IBUTTON_ADDR As Integer = 132 'ibutton start address
    Const IBUTTON_1_W1 As Integer = &H84
    Const IBUTTON_1_W2 As Integer = &H85
    Const IBUTTON_1_W3 As Integer = &H86

    Const IBUTTON_12_W1 As Integer = &HA5
    Const IBUTTON_12_W2 As Integer = &HA6
    Const IBUTTON_12_W3 As Integer = &HA7

    ''' <summary>
    ''' Six indices hold two keys each, for IButton_max = 12. The DS1820 pairs follow them.
    ''' </summary>
    Const IBUTTON_1_2_GROUP_W As Integer = &HA8
    Const IBUTTON_3_4_GROUP_W As Integer = &HA9
    Const IBUTTON_5_6_GROUP_W As Integer = &HAA
    Const IBUTTON_7_8_GROUP_W As Integer = &HAB
    Const IBUTTON_9_10_GROUP_W As Integer = &HAC
    Const IBUTTON_11_12_GROUP_W As Integer = &HAD

    Const DS1820_1_2_GROUP_W As Integer = &HAE
    Const DS1820_3_4_GROUP_W As Integer = &HAF
    Const DS1820_5_6_GROUP_W As Integer = &HB0
    Const DS1820_7_8_GROUP_W As Integer = &HB1

    Const TAMPER_220_GROUP_W As Integer = &HB2

    Const SMS_ARM_DISARM_W As Integer = &HB3
    Const SMS_RING_W As Integer = &HB4

    Const ANSWER_ARM_PARAMETER_W As Integer = &HB5

    ''' <summary>
    ''' Eight indices hold two radio sensors each, 182 to 189.
    ''' </summary>
    Const RADIO_1_2_GROUP_W As Integer = 182
    Const RADIO_3_4_GROUP_W As Integer = 183
    Const RADIO_5_6_GROUP_W As Integer = 184
    Const RADIO_7_8_GROUP_W As Integer = 185
    Const RADIO_9_10_GROUP_W As Integer = 186
    Const RADIO_11_12_GROUP_W As Integer = 187
    Const RADIO_13_14_GROUP_W As Integer = 188
    Const RADIO_15_16_GROUP_W As Integer = 189

    Const GPRS_PERIOD_W As Integer = &HBE

    ''' <summary>
    ''' Each radio sensor has two indices. Sensor n starts at 192 + 2 × (n − 1), so sensor 16 starts
    ''' at 222.
    ''' </summary>
    Const START_RADIO_ADDR As Integer = 192
    Const RADIO_1_W1 As Integer = 192
    Const RADIO_1_W2 As Integer = 193

    ' два байта

    Const RADIO_16_W1 As Integer = 222
    Const RADIO_16_W2 As Integer = 223

    ''' <summary>
    ''' Heating thresholds are stored two sensors per index: 224 to 227 for DS1820 and 228 to 235
    ''' for radio.
    ''' </summary>
    Const DS1820_1_2_T_NAGREV_W As Integer = &HE0
    Const DS1820_3_4_T_NAGREV_W As Integer = &HE1
    Const DS1820_5_6_T_NAGREV_W As Integer = &HE2
    Const DS1820_7_8_T_NAGREV_W As Integer = &HE3

    Const RADIO_1_2_T_NAGREV_W As Integer = 228
    Const RADIO_3_4_T_NAGREV_W As Integer = 229
    Const RADIO_5_6_T_NAGREV_W As Integer = 230
    Const RADIO_7_8_T_NAGREV_W As Integer = 231
    Const RADIO_9_10_T_NAGREV_W As Integer = 232
    Const RADIO_11_12_T_NAGREV_W As Integer = 233
    Const RADIO_13_14_T_NAGREV_W As Integer = 234
    Const RADIO_15_16_T_NAGREV_W As Integer = 235

    ''' <summary>
    ''' These parameter indices pair items two per index: 240 to 243 for inputs and 244 to 251 for
    ''' radio.
    ''' </summary>
    Const IN_1_2_PARAMETER_W As Integer = 240
    Const IN_3_4_PARAMETER_W As Integer = 241
    Const IN_5_6_PARAMETER_W As Integer = 242
    Const IN_7_8_PARAMETER_W As Integer = 243
    Const RADIO_1_2_PARAMETER_W As Integer = 244
    Const RADIO_3_4_PARAMETER_W As Integer = 245
    Const RADIO_5_6_PARAMETER_W As Integer = 246
    Const RADIO_7_8_PARAMETER_W As Integer = 247
    Const RADIO_9_10_PARAMETER_W As Integer = 248
    Const RADIO_11_12_PARAMETER_W As Integer = 249
    Const RADIO_13_14_PARAMETER_W As Integer = 250
    Const RADIO_15_16_PARAMETER_W As Integer = 251

    ''' <summary>
    ''' Input groups also pair two inputs per index. The last index is 255, the highest value a
    ''' single byte holds.
    ''' </summary>
    Const IN_1_2_GROUP_W As Integer = 252
    Const IN_3_4_GROUP_W As Integer = 253
    Const IN_5_6_GROUP_W As Integer = 254
    Const IN_7_8_GROUP_W As Integer = 255


    ''' <summary>
    ''' Each code length is twice that sensor type's index count: keys 3 → 6, DS1820 4 → 8, radio 2
    ''' → 4.
    ''' </summary>
    Const max_len_IButton_code As Integer = 6
    Const max_len_termo_code As Integer = 8
    Const max_len_radio_code As Integer = 4


    Const max_len_phone As Integer = 16

    Const owner_max As Integer = 8
    Const input_max As Integer = 8
    Const ext0_input_max As Integer = 8

    Const ext_input_max As Integer = 8
    Const radio_max As Integer = 16
    Const termo_max As Integer = 8
    Const IButton_max As Integer = 12
    Const vyxod_max As Integer = 8
    Const ext0_vyxod_max As Integer = 8
    Const ext_vyxod_max As Integer = 8
    ''' <summary>
    ''' This count multiplies the per-board sizes of the EXT_ tables and the extension text area.
    ''' </summary>
    Const ext_board_max As Integer = 4
    Const expert_max As Integer = 32
    Const timetable_max As Integer = 8
    Const timetable_simple As Integer = 6
    Const adc_max As Integer = 3


    ''' <summary>
    ''' &amp;H2001 = 8193 = 4 × PAGE_SIZE + 1.
    ''' </summary>
    Const Config_len As Integer = &H2001 'len of config array

    ' status codes
    Const DebugMode As Integer = 0
    ''' <summary>
    ''' The mode codes run from 0 to 7. Most have a one-letter command with a matching name in the
    ''' commands list below.
    ''' </summary>
    Const SWConfigMode As Integer = 1
    Const UploadConfigMode As Integer = 2
    Const DownloadConfigMode As Integer = 3
    Const StateMode As Integer = 4
    Const UsbIdleMode As Integer = 5
    Const HandshakeMode As Integer = 6
    Const IMEIMode As Integer = 7
    ''' <summary>
    ''' This is an alias, not a new code. Changing HandshakeMode changes this value too.
    ''' </summary>
    Const TX_MODE_COMM_STATUS As Integer = HandshakeMode ' ожидание ответа прибора после открытия порта
    Const RESULT_Disconnect_Lost As Integer = 1 ' прибор не ответил за 1 с

    ' панель состояний
    Const DIOD_POS_W As Integer = 10
    Const STATE_LEFT_POS As Integer = 5
    Const BLOCK_2_STATE_TOP_POS As Integer = 25
    Const BLOCK_3_DOWN_POS As Integer = 20
    Const EXT0_START_N As Integer = 33
    Private ReadOnly BLACK_SMALL_FONT_COLOR As Color = Color.Black
    Private ReadOnly WHITE_SMALL_FONT_COLOR As Color = Color.White
    Private ReadOnly NEGATIV_COLOR As Color = Color.LightPink

    ' commands
    Const Debug_Command As String = "d"
    ''' <summary>
    ''' Command letters are case-sensitive: upload and download use capitals, while debug and state
    ''' use lower case.
    ''' </summary>
    Const SW_Command As String = "h"
    Const UsbIdle_Command As String = "e"
    Const State_Command As String = "s"
    Const UploadConfig_Command As String = "U"
    Const DownloadConfig_Command As String = "C"
    Const Handshake_Command As String = "R"
    Const IMEI_Command As String = "I"

    ''' <summary>
    ''' Subkey name for the Microsoft.Win32 registry access imported at the top.
    ''' </summary>
    Const MY_REGISTRY_SUBKEY As String = "Configurator_MIDALIO"

#End Region


End Class
