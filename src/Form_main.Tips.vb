' Attaches hover help texts to the configuration form's buttons, labels, text boxes, check boxes,
' combo boxes and group boxes through the single ToolTip1 component. set_tips first sets how the
' tips display, then assigns texts section by section: device actions, user entries, keys, wired
' inputs, wireless sensors, temperature sensors, server link, arming and codes, outputs, the two
' extra input sets, schedule, analog input and radio sockets. A local string is reassigned before
' each section so that a label and its input field show the same text, and each row of eight group
' check boxes gets a shared prefix plus its own digit from 1 to 8. The only text that depends on
' form state is the 1Wire arming delay text, which reads the device type selection when the method
' runs. Any exception ends the run early and its message is shown to the user.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigns every tooltip in one pass and returns nothing. All texts are fixed except the 1Wire
    ''' arming delay text, which is chosen from ComboBox_device_type at the moment this runs.
    ''' Calling set_tips again after the device type changes therefore refreshes that text. A repeat
    ''' call replaces the text each control already has; it does not stack a second tip on top.
    ''' </summary>
    Private Sub set_tips()
        ' The whole body shares one handler. If any statement throws, every statement after it is
        ' skipped. Controls earlier in the list keep their new texts, and later ones keep whatever
        ' they had before. The form does not crash on one bad call, but a failure near the top can
        ' leave most controls without help text.
        Try
            ' Timing values are in milliseconds. 15000 keeps a tip on screen for 15 seconds, which
            ' is enough to read the multi-sentence texts below. The longest of these, the radio
            ' socket code text, could not be read in a few seconds.
            ToolTip1.AutoPopDelay = 15000
            ' A tip appears after half a second of hovering. ReshowDelay of 100 ms makes the next
            ' tip appear almost at once when the pointer slides to a neighbouring control, so
            ' scanning a row of eight group check boxes stays quick.
            ToolTip1.InitialDelay = 500
            ToolTip1.ReshowDelay = 100
            ToolTip1.IsBalloon = True
            ToolTip1.UseFading = True
            ' ShowAlways makes tips appear even when this form is not the active window. IsBalloon
            ' and UseFading only change how the tip looks.
            ToolTip1.ShowAlways = True

            ' The device action buttons each get a literal text that is used once. Going by the
            ' texts, the download button writes the settings shown on screen into the device
            ' memory, and the upload button reads them back from the device. The direction is seen
            ' from the device's side, so keep the texts in step with what each button's handler
            ' does.
            ToolTip1.SetToolTip(Button_download, "Записать установленные настройки в память прибора")
            ToolTip1.SetToolTip(Button_upload, "Считать и отобразить настройки из памяти прибора")
            ToolTip1.SetToolTip(Button_save_file, "Записать установленные настройки в указанный файл")
            ToolTip1.SetToolTip(Button_open_file, "Считать и отобразить настройки из сохраненного ранее файла")
            ToolTip1.SetToolTip(Button_default, "Установить все настройки в заводские значения")
            ' The port button text tells the user to pick the device's COM port first and then
            ' press it. The texts for reading and writing settings make sense only once this
            ' connection exists.
            ToolTip1.SetToolTip(Button_open_port, "Для установления соединения с прибором выберете его СОМ-порт и нажмите эту кнопку")
            ToolTip1.SetToolTip(Button_exit, "Для окончания работы с кофигуратором нажмите эту кнопку")

            ' Describes the user phone entry as an international number with a leading plus and
            ' country code. The tip only states the expected format and does not check the entry.
            ToolTip1.SetToolTip(TextBox_phone, "Введите номер телефона пользователя в международном формате (например, +380671234567)")
            ' str_loc is reused through the whole method: it is assigned once per topic, then
            ' passed to the input and its label so both show identical help. Strings are immutable
            ' and passed by value, so reassigning str_loc later never changes a tip that is
            ' already set. The rule to keep is that each reassignment comes before the calls meant
            ' to use it. This text requires exactly four digits for the user's code.
            Dim str_loc As String = "Отдельный секретный код Пользователя для постановки/снятия охраны (например, через смс, клавиатуру ОКО-КВМ, Android/IOS-приложение). ОБЯЗАТЕЛЬНО 4 ЦИФРЫ!!!"
            ToolTip1.SetToolTip(TextBox_owner_code, str_loc)
            ToolTip1.SetToolTip(Label_owner_code, str_loc)
            ToolTip1.SetToolTip(Label_owner_gr, "Установка доступа (вкл/выкл охраны, оповещение) пользователя к определенным охранным группам")
            ' Doubled quotes inside a VB literal produce a single quote character in the tip. The
            ' text ends with a dash so that appending a digit forms the group name. For example,
            ' str_loc & "3" ends in "группе-3".
            str_loc = "Установите ""галку"" для включения доступа пользователя к группе-"
            ' Each of the eight user group check boxes receives the digit that matches its own
            ' name suffix. Only the source order keeps the two paired. Renaming a box or adding a
            ' group means updating the control suffix and the appended digit together.
            ToolTip1.SetToolTip(CheckBox_owner_gr1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_owner_gr2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_owner_gr3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_owner_gr4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_owner_gr5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_owner_gr6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_owner_gr7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_owner_gr8, str_loc & "8")
            ' The main SMS switch text says that clearing it stops every SMS for this user: alarm,
            ' power and arming. The next box only changes the order of contact, putting the SMS
            ' before the alarm call instead of after it.
            ToolTip1.SetToolTip(CheckBox_owner_sms, "Установите ""галку"" для активации sms-оповещения на пользователя. Если снять, то не будет никаких sms-оповещений по тревоге, питанию, охране.")
            ToolTip1.SetToolTip(CheckBox_owner_sms_first, "Установите ""галку"" для включения sms-оповещения на пользователя перед тревожным звонокм. Если снять, то сначала тревожный звонок, а потом sms.")
            ToolTip1.SetToolTip(CheckBox_owner_ring, "Установите ""галку"" для включения звонка пользователю при тревоге")
            ToolTip1.SetToolTip(CheckBox_owner_timeout, "Установите ""галку"" для отключения ограничения длительности соединения при входящем звонке пользователя")
            ToolTip1.SetToolTip(CheckBox_owner_arm_callback, "Установите ""галку"" для включения обратного ""короткого"" звонка с прибора на пользователя в случае постановки на охрану звонком без соединения.")
            ToolTip1.SetToolTip(CheckBox_owner_sms_arm, "Установите ""галку"" для включения sms-оповещения на пользователя при постановке в охрану любой из доступной ему группы, также будут приходить смс и при ошибке постановки.")
            ToolTip1.SetToolTip(CheckBox_owner_sms_disarm, "Установите ""галку"" для включения sms-оповещения на пользователя при снятии с охраны любой из доступной ему группы")
            ' The jamming and code-guessing alerts both carry warnings that they may fire on false
            ' triggers. The jamming text is repeated word for word in the siren beep count text
            ' further down.
            ToolTip1.SetToolTip(CheckBox_owner_sms_jumming, "Установите ""галку"" для включения sms-оповещения на пользователя при попытке глушения GSM-сигнала. ВНИМАНИЕ! МОЖЕТ РЕАГИРОВАТЬ НА БЫТОВОЙ ШУМ ИЛИ ВНУТРИСЕТЕВЫЕ ПОМЕХИ.")
            ToolTip1.SetToolTip(CheckBox_owner_sms_fraud, "Установите ""галку"" для включения sms-оповещения на пользователя при попытке подбора секретного кода управления. ВНИМАНИЕ! МОЖЕТ РЕАГИРОВАТЬ НА SMS-СПАМ ОПЕРАТОРА СВЯЗИ.")
            ' These two boxes block SMS and DTMF commands for this one user. Two similar boxes
            ' further down block the same commands for numbers that are not users.
            ToolTip1.SetToolTip(CheckBox_sms_owner_denied, "Установите ""галку"" для блокировки доступа к sms-управлению для этого пользователя - не будут выполнятся sms-команды от него")
            ToolTip1.SetToolTip(CheckBox_dtmf_owner_denied, "Установите ""галку"" для блокировки доступа к DTMF-управлению для этого пользователя - не будут выполнятся DTMF-команды от него")

            ' Key section. Its group label and check boxes follow the same prefix-and-digit
            ' pattern as the user groups, with a different prefix.
            ToolTip1.SetToolTip(Label_IButton_gr, "Установка доступа (вкл/выкл охраны) ключа к определенным охранным группам")
            str_loc = "Установите ""галку"" для доступа ключа к группе-"
            ToolTip1.SetToolTip(CheckBox_IButton_gr1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_IButton_gr2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_IButton_gr3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_IButton_gr4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_IButton_gr5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_IButton_gr6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_IButton_gr7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_IButton_gr8, str_loc & "8")
            ' A key can also drive an output. The shared text tells the user to set that output to
            ' normal mode and to choose its pulse length in the output settings.
            str_loc = "При необходимости укажите выход управления, а в его настройках установите ""обычный режим"" и необходимую длину импульса."
            ToolTip1.SetToolTip(Label_ibutton_out, str_loc)
            ToolTip1.SetToolTip(ComboBox_ibutton_out, str_loc)
            ' Multimode separates two actions by touch length. For example, a 1-second touch
            ' controls the output and a 4-second touch controls arming. With the box cleared, one
            ' touch controls both together.
            ToolTip1.SetToolTip(CheckBox_ibutton_multimode, "Установите ""галку"" для раздельного управления охраной и выходом: при касании ключа длительностью до 1.5 секунд будет управление выходом, а при касании ключа более 3 секунд - охраной. Иначе - синхронное управление.")

            ' Wired input section. The pass-through, around-the-clock and silent texts here are
            ' repeated as separate literals in the _ext and _ext0 sections. Editing one copy does
            ' not change the others.
            ToolTip1.SetToolTip(CheckBox_vxod_proxodnoi, "Установите ""галку"" для режима ""проходной"": не формируем сигнал тревоги при его нарушении, если перед этим произошло нарушение любого другого датчика с задержкой тревоги.")
            ToolTip1.SetToolTip(CheckBox_vxod_24h, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(CheckBox_vxod_silent, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге без сигнала Сирены")
            ' The input alarm delay text treats 0 as no delay. The same text is later assigned to
            ' the wireless sensor and extra input delay controls as fresh literals.
            str_loc = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
            ToolTip1.SetToolTip(ComboBox_vxod_delay, str_loc)
            ToolTip1.SetToolTip(Label_vxod_delay, str_loc)
            ' Here the label and its combo get different literal texts: a longer instruction on
            ' the label and a short heading on the combo. This is unlike the shared str_loc
            ' pattern used elsewhere.
            ToolTip1.SetToolTip(Label_vxod_type, "Установите тип шлейфа (способ подключения)")
            ToolTip1.SetToolTip(ComboBox_vxod_type, "Типы шлейфа")
            ToolTip1.SetToolTip(Label_vxod_mode, "Установите режим входа")
            ToolTip1.SetToolTip(ComboBox_vxod_mode, "Режимы входа")
            str_loc = "Установите ""галку"" для принадлежности входа к группе-"
            ToolTip1.SetToolTip(CheckBox_vxod_gr1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_vxod_gr2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_vxod_gr3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_vxod_gr4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_vxod_gr5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_vxod_gr6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_vxod_gr7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_vxod_gr8, str_loc & "8")
            ' Filter time is counted in 10 ms units, so 50 means the input must stay in its new
            ' state for 0.5 s before the change is accepted. The matching texts in the extra input
            ' sections add the range 0..255; this one does not.
            str_loc = "Установить время (одна единица 10 милисекунд), напротяжении которого вход должен непрерывно находится в новом состоянии после его измененеия, в результате чего принимается решение о его новом состоянии"
            ToolTip1.SetToolTip(TextBox_filtr_len, str_loc)
            ToolTip1.SetToolTip(Label_filtr_len, str_loc)
            ' Battery filter in the same 10 ms units. The battery counts as discharged only after
            ' it stays below 11 V for the whole set time.
            str_loc = "Установить время (одна единица 10 милисекунд), напротяжении которого АКБ должен непрерывно находится в состоянии с напряжением ниже 11В, в результате чего принимается решение о его разряде"
            ToolTip1.SetToolTip(TextBox_filtr_AKB_len, str_loc)
            ToolTip1.SetToolTip(Label_filtr_AKB_len, str_loc)
            ToolTip1.SetToolTip(ComboBox_acc_capacity, "Укажите емкость применяемой резервной 12В АКБ")
            ' Mains detection threshold in 100 mV units. For example, 133 means 13.3 V: supply
            ' above that counts as mains present, below it as mains lost. 0 selects the built-in
            ' power supply with battery.
            str_loc = "При использовании внешнего ББП и резервной АКБ необходимо установить напряжение внешнего питания прибора для анализа состояния 220В. Одна единица 100 миливольт, например, значение 133 (13.3В). Если питание прибора выше этого значения, то 220В есть, а если ниже - нет. Значение 0 - использование внутреннего ББП с АКБ (MIDALIO-U2/PRO)."
            ToolTip1.SetToolTip(TextBox_external_bbp, str_loc)
            ToolTip1.SetToolTip(Label_external_bbp, str_loc)
            ' The analog input and the tamper switch share one hardware input. These two texts
            ' describe the same choice from each side.
            ToolTip1.SetToolTip(CheckBox_adc1, "Установите ""галку"", если вместо Тампера вскрытия прибора необходим Аналоговый вход-1")
            ToolTip1.SetToolTip(CheckBox_tamper, "Установите ""галку"", если вместо Аналогового входа-1 необходим Тампер вскрытия прибора")
            ' Seconds during which an input is ignored after it has raised an alarm.
            str_loc = "Установить время паузы (в секундах), во время которой прибор не будет анализировать изменение состояния входа после его тревожного срабатывания"
            ToolTip1.SetToolTip(TextBox_vxod_timeout, str_loc)
            ToolTip1.SetToolTip(Label_vxod_timeout, str_loc)
            ToolTip1.SetToolTip(CheckBox_vxod_norma_event, "Установите ""галку"" для оповещения о восстановлении проводного входа (переход в состояние НОРМА)")
            ' The invert combo decides which input condition means normal and which means alarm.
            str_loc = "Условие состояния НОРМА и ТРЕВОГА для проводного входа"
            ToolTip1.SetToolTip(Label_invert, str_loc)
            ToolTip1.SetToolTip(ComboBox_invert, str_loc)
            ToolTip1.SetToolTip(CheckBox_sms_vxod, "Установите ""галку"" для sms-оповещения при нарушении/восстановлении входа")
            ToolTip1.SetToolTip(CheckBox_ring_vxod, "Установите ""галку"" для оповещения звонком при нарушении входа")


            ' Wireless sensor section. It mirrors the wired one, but its around-the-clock text
            ' adds that fire detectors and panic buttons are always around-the-clock, whatever
            ' this box says.
            ToolTip1.SetToolTip(CheckBox_radio_proxodnoi, "Установите ""галку"" для режима ""проходной"": не формируем сигнал тревоги при его нарушении, если перед этим произошло нарушение любого другого датчика с задержкой тревоги.")
            ToolTip1.SetToolTip(CheckBox_radio_24h, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик. Пожарный датчик и тревожная кнопка ВСЕГДА будут ""КРУГЛОСУТОЧНЫЕ"", не зависимо от положения этого выключателя, ибо происходит автоматическое определение этих датчиков")
            ToolTip1.SetToolTip(CheckBox_radio_silent, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге без сигнала Сирены")
            str_loc = "Установить для беспроводного датчика задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого датчика на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
            ToolTip1.SetToolTip(ComboBox_radio_delay, str_loc)
            ToolTip1.SetToolTip(Label_radio_delay, str_loc)
            str_loc = "Установите ""галку"" для принадлежности беспроводного датчика к группе-"
            ToolTip1.SetToolTip(CheckBox_radio_gr1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_radio_gr2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_radio_gr3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_radio_gr4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_radio_gr5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_radio_gr6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_radio_gr7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_radio_gr8, str_loc & "8")
            ' The three key fob buttons each get a tip on their label only. The group selectors
            ' under those labels get no text in this method.
            ToolTip1.SetToolTip(Label_brelok_Arm, "Установите Группы для постановки в охрану кнопкой ""Закрытый замок"" брелока")
            ToolTip1.SetToolTip(Label_brelok_Disarm, "Установите Группы для снятия с охраны кнопкой ""Открытый замок"" брелока")
            ToolTip1.SetToolTip(Label_brelok_home, "Установите Группы для постановки в охрану кнопкой ""Домик"" брелока")
            ' Seconds during which repeated identical events from wireless sensors are ignored.
            str_loc = "Установить время паузы (в секундах), напротяжении которой прибор не будет реагировать на одинаковые, подряд идущие события от беспроводных датчиков"
            ToolTip1.SetToolTip(TextBox_radio_timeout, str_loc)
            ToolTip1.SetToolTip(Label_radio_timeout, str_loc)
            ' Tmin and Tmax each send an SMS whenever the reading crosses the value in either
            ' direction, not only on the way past the limit.
            str_loc = "Если показания беспроводного датчика температуры пересекают значение Тмин в любую сторону (повышение/понижение), то происходит sms-оповещение"
            ToolTip1.SetToolTip(Label_radio_Tmin, str_loc)
            ToolTip1.SetToolTip(TextBox_radio_Tmin, str_loc)
            str_loc = "Если показания беспроводного датчика температуры пересекают значение Тмакс в любую сторону (повышение/понижение), то происходит sms-оповещение"
            ToolTip1.SetToolTip(Label_radio_Tmax, str_loc)
            ToolTip1.SetToolTip(TextBox_radio_Tmax, str_loc)
            ' 99 is the "off" value for the thermostat setpoint. With Tn = 22 the chosen output
            ' keeps 22 degrees; with Tn = 99 thermostat mode stays off. The same rule is repeated
            ' for the wired temperature sensor.
            str_loc = "Если не равно 99, то включается режим термостатирования соответвующего пользовательского выхода для поддержания заданной температуры Тн"
            ToolTip1.SetToolTip(Label_radio_Tn, str_loc)
            ToolTip1.SetToolTip(TextBox_radio_Tn, str_loc)
            str_loc = "Укажите выход термостатирования, а в его настройках установите ""обычный режим"""
            ToolTip1.SetToolTip(Label_radio_out, str_loc)
            ToolTip1.SetToolTip(ComboBox_radio_out, str_loc)
            ' Heating turns the output on below Tn and off once T >= Tn has held for more than 3
            ' minutes. Cooling does the reverse.
            ToolTip1.SetToolTip(ComboBox_radio_ohlazhdenie, "Укажите режим термостатирования: НАГРЕВ (выход включается при понижении Т ниже Тн и выключается при Т>=Тн более 3 минут) либо ОХЛАЖДЕНИЕ (выход включается при превышении Т выше Тн и выключается при Т<=Тн более 3 минут)")
            ToolTip1.SetToolTip(CheckBox_sms_radio, "Выключатель sms-оповещения при нарушении датчика")
            ToolTip1.SetToolTip(CheckBox_ring_radio, "Выключатель оповещения звонком при нарушении датчика")
            ' Temperature step for server events, from 1 to 255 °C. With 2, each change of 2
            ' degrees produces an event.
            str_loc = "Величина изменения температуры термодатчика для генерации событий на сервер о изменении Т. Значения от 1 до 255 градусов Цельсия"
            ToolTip1.SetToolTip(Label_radio_hyst, str_loc)
            ToolTip1.SetToolTip(TextBox_radio_hyst, str_loc)

            ' Wired temperature sensor section. It is parallel to the wireless one, but its Tn,
            ' output and step texts are assigned again as new literals, so changing one copy does
            ' not change the other.
            ToolTip1.SetToolTip(CheckBox_termo_24h, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге (превышение выше Тмакс или понижение ниже Тмин) как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(CheckBox_termo_silent, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге (превышение выше Тмакс или понижение ниже Тмин) без сигнала Сирены")
            str_loc = "Установите ""галку"" для принадлежности термодатчика к группе-"

            ' Thermostat group boxes, numbered 1 to 8 in the same digit-to-suffix pairing as the
            ' other group rows.
            ToolTip1.SetToolTip(CheckBox_termo_gr1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_termo_gr2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_termo_gr3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_termo_gr4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_termo_gr5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_termo_gr6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_termo_gr7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_termo_gr8, str_loc & "8")
            str_loc = "Если показания адресного датчика температуры пересекают значение Тмин в любую сторону (повышение/понижение), то происходит sms-оповещение"
            ToolTip1.SetToolTip(Label_termo_Tmin, str_loc)
            ToolTip1.SetToolTip(TextBox_termo_Tmin, str_loc)
            str_loc = "Если показания адресного датчика температуры пересекают значение Тмакс в любую сторону (повышение/понижение), то происходит sms-оповещение"
            ToolTip1.SetToolTip(Label_termo_Tmax, str_loc)
            ToolTip1.SetToolTip(TextBox_termo_Tmax, str_loc)
            str_loc = "Если не равно 99, то включается режим термостатирования соответвующего пользовательского выхода для поддержания заданной температуры Тн"
            ToolTip1.SetToolTip(Label_termo_Tn, str_loc)
            ToolTip1.SetToolTip(TextBox_termo_Tn, str_loc)
            str_loc = "Укажите выход термостатирования, а в его настройках установите ""обычный режим"""
            ToolTip1.SetToolTip(Label_ds1820_out, str_loc)
            ToolTip1.SetToolTip(ComboBox_ds1820_out, str_loc)
            ToolTip1.SetToolTip(ComboBox_ds1820_ohlazhdenie, "Укажите режим термостатирования: НАГРЕВ (выход включается при понижении Т ниже Тн и выключается при Т>=Тн более 3 минут) либо ОХЛАЖДЕНИЕ (выход включается при превышении Т выше Тн и выключается при Т<=Тн более 3 минут)")

            str_loc = "Величина изменения температуры термодатчика для генерации событий на сервер о изменении Т. Значения от 1 до 255 градусов Цельсия"
            ToolTip1.SetToolTip(Label_termo_hyst, str_loc)
            ToolTip1.SetToolTip(TextBox_termo_hyst, str_loc)

            ' Server link section. The texts describe the server fields as taking effect only when
            ' data transfer is turned on.
            ToolTip1.SetToolTip(CheckBox_gprs_on, "Установите ""галку"" для включения передачи данных на сервер.")
            ' An empty APN field asks the device to detect the APN itself. The user name and
            ' password are described as rarely needed.
            str_loc = "Если поле не заполнять, то прибор попытается автоматически определить APN для сим-карт украинских операторов. Если прибору не удается это сделать, то введите APN сим-карты вручную"
            ToolTip1.SetToolTip(TextBox_APN, str_loc)
            ToolTip1.SetToolTip(Label_APN, str_loc)
            str_loc = "Имя пользователя для доступа сим-карты в интернет. Обычно операторы не используют."
            ToolTip1.SetToolTip(TextBox_gprs_username, str_loc)
            ToolTip1.SetToolTip(Label_gprs_username, str_loc)
            str_loc = "Пароль для доступа сим-карты в интернет. Обычно операторы не используют."
            ToolTip1.SetToolTip(TextBox_gprs_password, str_loc)
            ToolTip1.SetToolTip(Label_gprs_password, str_loc)
            ' Two address and port pairs, each shared by a text box and its label. The texts carry
            ' sample values only as examples of the input format.
            str_loc = "Адрес-1 или доменное имя сервера для приема данных от прибора, например, 203.0.113.10"
            ToolTip1.SetToolTip(TextBox_Server1, str_loc)
            ToolTip1.SetToolTip(Label_server1, str_loc)
            str_loc = "Порт-1 сервера, например, 80"
            ToolTip1.SetToolTip(TextBox_Port1, str_loc)
            ToolTip1.SetToolTip(Label_port1, str_loc)
            str_loc = "Адрес-2 или доменное имя сервера для приема данных от прибора, например, server.example"
            ToolTip1.SetToolTip(TextBox_Server2, str_loc)
            ToolTip1.SetToolTip(Label_server2, str_loc)
            str_loc = "Порт-2 сервера, например, 31200"
            ToolTip1.SetToolTip(TextBox_Port2, str_loc)
            ToolTip1.SetToolTip(Label_port2, str_loc)
            ' Periodic reports every given number of minutes. 0 means no periodic reports, and the
            ' setting has no effect while data transfer is off.
            str_loc = "Если ВКЛ передача данных на сервер, то при значении не равно 0 прибор будет передавать также и периодические данные на сервер с этим интервалом в минутах."
            ToolTip1.SetToolTip(TextBox_gprs_period, str_loc)
            ToolTip1.SetToolTip(Label_gprs_period, str_loc)
            ' Protocol, device ID and time zone each share one text between the combo or text box
            ' and its label.
            str_loc = "Укажите формат передачи данных на сервер."
            ToolTip1.SetToolTip(Label_protocol, str_loc)
            ToolTip1.SetToolTip(ComboBox_protocol, str_loc)
            str_loc = "Укажите ID прибора для передачи данных на сервер по выбранному протоколу"
            ToolTip1.SetToolTip(Label_ID, str_loc)
            ToolTip1.SetToolTip(TextBox_ID, str_loc)
            str_loc = "Укажите часовой пояс места установки прибора."
            ToolTip1.SetToolTip(Label_timezone, str_loc)
            ToolTip1.SetToolTip(ComboBox_timezone, str_loc)
            ' With these two boxes set, an input or wireless contact that is already violated at
            ' arming time causes a silent alarm right after arming. The block-arming box instead
            ' refuses to arm at all.
            ToolTip1.SetToolTip(CheckBox_arm_wire_control, "Установите ""галку"" для оповещения о нарушенном входе в момент постановки в охрану. Если установлено, то при нарушенном состоянии входа в момент постановки в охрану будет тихое тревожное оповещение сразу же после постановки в охрану")
            ToolTip1.SetToolTip(CheckBox_arm_wireless_control, "Установите ""галку"" для оповещения о нарушенном радиогерконе в момент постановки в охрану. Если установлено, то при нарушенном состоянии радиогеркона в момент постановки в охрану будет тихое тревожное оповещение сразу же после постановки в охрану")
            ToolTip1.SetToolTip(CheckBox_block_arm, "Установите ""галку"" для блокировки постановки на охрану при нарушенных датчиках. Если установлено, то при нарушенных датчиках в момент произведения попытки постановки на охрану, не произойдет постановка на охрану. Устраните нарушение, повторите попытку постановки на охрану.")
            ' Unless the buffer is cleared on disarm, events queued before disarming are still
            ' delivered by SMS.
            ToolTip1.SetToolTip(CheckBox_clear_buffer, "Установите ""галку"" для очистки буфера сообщений при снятии охраны. Если не установлено, то все состоявшиеся события до момента снятия охраны будут доставлены пользователям с помощью sms")
            ToolTip1.SetToolTip(CheckBox_arm_silent, "Установите ""галку"" для выключения сигналов Сирены при постановке/снятии охраны")
            ' Three separate four-digit codes: administrator, duress disarm, and arm/disarm only.
            ' Each code's text is shared by its text box and label.
            str_loc = "Секретный код Администратора для управления прибором (через смс, клавиатуру ОКО-КВ). ОБЯЗАТЕЛЬНО 4 ЦИФРЫ!!!"
            ToolTip1.SetToolTip(TextBox_code, str_loc)
            ToolTip1.SetToolTip(Label_code, str_loc)
            str_loc = "Секретный код снятия с охраны ""ПОД ПРИНУЖДЕНИЕМ"" (через смс, клавиатуру ОКО-КВМ). ОБЯЗАТЕЛЬНО 4 ЦИФРЫ!!! Применяется при вынужденном снятии охраны под принуждением третих лиц."
            ToolTip1.SetToolTip(TextBox_force_code, str_loc)
            ToolTip1.SetToolTip(Label_force_code, str_loc)
            str_loc = "Секретный код исключительно для постановки/снятия охраны (через смс, клавиатуру ОКО-КВМ). ОБЯЗАТЕЛЬНО 4 ЦИФРЫ!!!"
            ToolTip1.SetToolTip(TextBox_midalio_kb_code, str_loc)
            ToolTip1.SetToolTip(Label_midalio_kb_code, str_loc)
            ' The default text covers both keys and a relay keypad on the 1Wire port. When the
            ' device type combo has index 2 selected, a shorter keys-only text replaces it. Any
            ' other index, including -1 for no selection, keeps the default. The choice is fixed
            ' until set_tips runs again.
            str_loc = "Установить задержку постановки на охрану по входу (ключи IButton или релейная клавиатура) - порт 1Wire"
            If ComboBox_device_type.SelectedIndex = 2 Then str_loc = "Установить задержку постановки на охрану ключами IButton - порт 1Wire"
            ToolTip1.SetToolTip(Label_1W_arm_delay, str_loc)
            ' This call sits between the label and combo that use the arming delay text. Because
            ' it passes a literal and leaves str_loc alone, the combo on the next line still gets
            ' the same text as its label. Moving the RS485 reassignment above this point would
            ' break that pairing.
            ToolTip1.SetToolTip(ComboBox_oxr_vxod_type, "Режим работы входа постановки на охрану")
            ToolTip1.SetToolTip(ComboBox_1W_arm_delay, str_loc)
            ' Arming delay for the RS485 keypad, shared by its label and combo.
            str_loc = "Установить задержку постановки на охрану клавиатурой ОКО-КВ - порт RS485"
            ToolTip1.SetToolTip(Label_485_arm_delay, str_loc)
            ToolTip1.SetToolTip(ComboBox_485_arm_delay, str_loc)
            ' Siren sound length in seconds.
            str_loc = "Длительность звучания сигнала Сирены при тревоге в секундах"
            ToolTip1.SetToolTip(TextBox_Sirena_Len, str_loc)
            ToolTip1.SetToolTip(Label_sirena_len, str_loc)
            ' Each armed-group box gets a full literal with its number written in, rather than a
            ' prefix plus a digit. The texts say these boxes show the arming state at the time
            ' settings are read or written.
            ToolTip1.SetToolTip(Label_armed_gr, "Состояние охраны Групп при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr1, "Состояние охраны Группы-1 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr2, "Состояние охраны Группы-2 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr3, "Состояние охраны Группы-3 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr4, "Состояние охраны Группы-4 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr5, "Состояние охраны Группы-5 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr6, "Состояние охраны Группы-6 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr7, "Состояние охраны Группы-7 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_armed_gr8, "Состояние охраны Группы-8 при считывании/записи настроек")
            ToolTip1.SetToolTip(CheckBox_sms_not_owner_denied, "Установите ""галку"" для блокировки доступа к sms-управлению для чужих номеров - не будут выполнятся sms-команды от них")
            ToolTip1.SetToolTip(CheckBox_dtmf_not_owner_denied, "Установите ""галку"" для блокировки доступа к DTMF-управлению для чужих номеров - не будут выполнятся DTMF-команды от них")
            ' Number of short siren beeps on jamming; 0 turns the beeps off.
            str_loc = "Количество коротких сигналов выхода Сирена при попытке глушения GSM-сигнала. 0 - выключено. ВНИМАНИЕ! МОЖЕТ РЕАГИРОВАТЬ НА БЫТОВОЙ ШУМ ИЛИ ВНУТРИСЕТЕВЫЕ ПОМЕХИ."
            ToolTip1.SetToolTip(TextBox_jumming_beep, str_loc)
            ToolTip1.SetToolTip(Label_jumming_beep, str_loc)
            ' The balance text box and its label pass two identical literals instead of sharing
            ' str_loc. Changing the wording means editing both calls, and the same holds for the
            ' USSD pair. A threshold of 0 turns off automatic balance checks.
            ToolTip1.SetToolTip(TextBox_balance_level, "Порогове значение баланса для оповещения на пользователя-1 при понижении ниже этого значения. Значени 0 - выключена автоматическая проверка баланса.")
            ToolTip1.SetToolTip(TextBox_balance_ussd, "USSD-запрос для автоматической проверки баланса SIM-карты. Например, Киевстар *111#, МТС *101#")
            ToolTip1.SetToolTip(Label_balance_level, "Порогове значение баланса для оповещения на пользователя-1 при понижении ниже этого значения. Значени 0 - выключена автоматическая проверка баланса.")
            ToolTip1.SetToolTip(Label_balance_ussd, "USSD-запрос для автоматической проверки баланса SIM-карты. Например, Киевстар *111#, МТС *101#")

            ' Group rows for the arming input and the keypad. These use the same digit-to-suffix
            ' pairing, each with its own prefix.
            str_loc = "Установите ""галку"" для доступа входа постановки/снятия охраны к группе-"
            ToolTip1.SetToolTip(CheckBox_input_group1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_input_group2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_input_group3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_input_group4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_input_group5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_input_group6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_input_group7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_input_group8, str_loc & "8")

            str_loc = "Установите ""галку"" для доступа клавиатуры ""ОКО-КВ"" к группе-"
            ToolTip1.SetToolTip(CheckBox_KB_group1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_KB_group2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_KB_group3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_KB_group4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_KB_group5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_KB_group6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_KB_group7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_KB_group8, str_loc & "8")

            ' Output pulse length in 100 ms units. For example, 15 gives a 1.5 s pulse, and 0
            ' makes the output stay on until switched off.
            str_loc = "Длительность активного состояния выхода при его включении, то есть выход выдает импульс заданной длины (одна единица равна 100 милисекунд). Если равно 0, то выход бистабильный (не выключается автоматически)"
            ToolTip1.SetToolTip(TextBox_output_len, str_loc)
            ToolTip1.SetToolTip(Label_output_len, str_loc)
            ' The output group boxes use the bare word for group plus the digit, since their label
            ' already says what the groups are for.
            str_loc = "Группа-"
            ToolTip1.SetToolTip(CheckBox_output_gr1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_output_gr2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_output_gr3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_output_gr4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_output_gr5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_output_gr6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_output_gr7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_output_gr8, str_loc & "8")
            ' Alarm groups switch the output on for the pulse length when any sensor in them
            ' alarms. Armed groups switch it on when any listed group is armed and off only once
            ' all of them are disarmed.
            ToolTip1.SetToolTip(Label_output_group_trevoga, "Установите Группы. В случае возникновения тревоги любого из датчиков этих Групп выход автоматически включается на указанную длительность")
            ToolTip1.SetToolTip(Label_output_group_armed, "Установите Группы. В случае постановки на охрану любой из этих Групп выход автоматически включается, а выключается, когда снята охрана для всех этих Групп ")
            ToolTip1.SetToolTip(Label_output_function, "Установите режим работы выхода")
            ToolTip1.SetToolTip(Label_check_group, "Установите Группы")
            ToolTip1.SetToolTip(Label_wired_vxod, "Установите проводные входа")
            ' Inverted output: when active it removes the minus, and when inactive it supplies it.
            ToolTip1.SetToolTip(CheckBox_invert_output, "Установите ""галку"", если необходим инверсный режим работы выхода, тоесть в состоянии ВКЛ (активен) он убирает минус, а в состоянии ВЫКЛ (не активен) - подает минус")
            str_loc = "Состояние выхода при считывании/записи настроек"
            ToolTip1.SetToolTip(CheckBox_output_state, str_loc)
            ToolTip1.SetToolTip(Label_output_state, str_loc)

            ' The socket code is five digits of 0 or 1 that copy dip switches 1 to 5. Socket n
            ' needs switch 5+n on and the rest of switches 6 to 10 off, so socket 2 uses switch 7.
            ' This version handles up to four sockets tied to outputs 1 to 4.
            str_loc = "Если используется приемопередатчик TRX-PRO, то есть возможность управления радиорозетками типа Expert light FHT-6868 (или аналогичные) в количестве до 4 штук. Синхронно с ВКЛ/ВЫКЛ выходов-1..-4, которые настроены как ""обычный режим"" или ""имитация присутствия"", будут также ВКЛ/ВЫКЛ радиорозетки-1..-4. Введите положение первых 5-ти дип-переключателей на радиорозетке - это есть код радиопередатчика пульта управления розетками (0-выкл, 1-вкл, вводить все 5 разрядов). Кроме этого, в розетке-1 установите 6-ой переключатель в положение ВКЛ, а 7,8,9,10 ВЫКЛ, в розетке-2: 7-ой ВКЛ, 6,8,9,10 ВЫКЛ, в розетке-3: 8-ой ВКЛ, 6,7,9,10 ВЫКЛ, в розетке-4: 9-ый ВКЛ, 6,7,8,10 ВЫКЛ."
            ToolTip1.SetToolTip(TextBox_tx_code, str_loc)
            ToolTip1.SetToolTip(Label_tx_code, str_loc)
            ' Schedules work only when the device clock is synchronised over GPRS, as this text
            ' states. The text is shared by the output schedule combo and its label.
            str_loc = "При необходимости укажите Расписание, по которому будет работать выход (настройте соответствующее Расписание и включите синхронизацию часов прибора через GPRS)."
            ToolTip1.SetToolTip(ComboBox_output_timetable, str_loc)
            ToolTip1.SetToolTip(Label_output_timetable, str_loc)
            ' The signal level is in RSSI units. For example, 18 is high, 12 is medium and 9 is
            ' low.
            ToolTip1.SetToolTip(Label_GSM_level, "Уровень GSM-сигнала в RSSI единицах: выше 17 - ВЫСОКИЙ уровень, от 10 до 17 - СРЕДНИЙ, ниже 10 - НИЗКИЙ")
            ' One text is shared by all eight remote-monitoring controls, including Button_server
            ' and Label_code_.
            str_loc = "Введите IMEI, секретный код управления прибора, тср-сервер (tcp.example - это тср-сервер ОКО) и нажмиту кнопку Соединиться для удаленного мониторинга текущего состояния прибора. Используется интернет, прибор предварительно должен быть настроен на этот ТСР-сервер (по умолчанию тср-сервер tcp.example)."
            ToolTip1.SetToolTip(TextBox_imei, str_loc)
            ToolTip1.SetToolTip(Label_imei, str_loc)
            ToolTip1.SetToolTip(TextBox_code_, str_loc)
            ToolTip1.SetToolTip(TextBox_tcp_server, str_loc)
            ToolTip1.SetToolTip(Label_code_, str_loc)
            ToolTip1.SetToolTip(Label_tcp_server, str_loc)
            ToolTip1.SetToolTip(Button_server, str_loc)
            ToolTip1.SetToolTip(Label_connection, str_loc)

            ' Second output section. It repeats the first output texts word for word as separate
            ' literals, so both copies need the same edits.
            str_loc = "Длительность активного состояния выхода при его включении, то есть выход выдает импульс заданной длины (одна единица равна 100 милисекунд). Если равно 0, то выход бистабильный (не выключается автоматически)"
            ToolTip1.SetToolTip(TextBox_output_len_ext, str_loc)
            ToolTip1.SetToolTip(Label_output_len_ext, str_loc)
            str_loc = "Группа-"
            ToolTip1.SetToolTip(CheckBox_output_gr1_ext, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_output_gr2_ext, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_output_gr3_ext, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_output_gr4_ext, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_output_gr5_ext, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_output_gr6_ext, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_output_gr7_ext, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_output_gr8_ext, str_loc & "8")
            ToolTip1.SetToolTip(Label_output_group_trevoga_ext, "Установите Группы. В случае возникновения тревоги любого из датчиков этих Групп выход автоматически включается на указанную длительность")
            ToolTip1.SetToolTip(Label_output_group_armed_ext, "Установите Группы. В случае постановки на охрану любой из этих Групп выход автоматически включается, а выключается, когда снята охрана для всех этих Групп ")
            ToolTip1.SetToolTip(Label_output_function_ext, "Установите режим работы выхода")
            ToolTip1.SetToolTip(Label_check_group_ext, "Установите Группы")
            ToolTip1.SetToolTip(CheckBox_invert_output_ext, "Установите ""галку"", если необходим инверсный режим работы выхода, тоесть в состоянии ВКЛ (активен) он убирает минус, а в состоянии ВЫКЛ (не активен) - подает минус")
            str_loc = "При необходимости укажите Расписание, по которому будет работать выход (настройте соответствующее Расписание и включите синхронизацию часов прибора через GPRS)."
            ToolTip1.SetToolTip(ComboBox_output_timetable_ext, str_loc)
            ToolTip1.SetToolTip(Label_output_timetable_ext, str_loc)
            ' First extra input section, a copy of the wired input texts with _ext controls. Its
            ' combo and label pairs follow the same split as the base section.
            ToolTip1.SetToolTip(CheckBox_vxod_proxodnoi_ext, "Установите ""галку"" для режима ""проходной"": не формируем сигнал тревоги при его нарушении, если перед этим произошло нарушение любого другого датчика с задержкой тревоги.")
            ToolTip1.SetToolTip(CheckBox_vxod_24h_ext, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(CheckBox_vxod_silent_ext, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге без сигнала Сирены")
            str_loc = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
            ToolTip1.SetToolTip(TextBox_vxod_delay_ext, str_loc)
            ToolTip1.SetToolTip(Label_vxod_delay_ext, str_loc)
            ToolTip1.SetToolTip(Label_vxod_type_ext, "Установите тип шлейфа (способ подключения)")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext, "Типы шлейфа")
            ToolTip1.SetToolTip(Label_vxod_mode_ext, "Установите режим входа")
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext, "Режимы входа")
            str_loc = "Установите ""галку"" для принадлежности входа к группе-"
            ToolTip1.SetToolTip(CheckBox_vxod_gr1_ext, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_vxod_gr2_ext, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_vxod_gr3_ext, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_vxod_gr4_ext, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_vxod_gr5_ext, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_vxod_gr6_ext, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_vxod_gr7_ext, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_vxod_gr8_ext, str_loc & "8")
            ' Unlike the base filter text, this one states the 0..255 range. 255 units come to
            ' 2.55 s.
            str_loc = "Установить время (одна единица 10 милисекунд, диапазон 0..255), напротяжении которого вход должен непрерывно находится в новом состоянии после его измененеия, в результате чего принимается решение о его новом состоянии"
            ToolTip1.SetToolTip(TextBox_filtr_len_ext, str_loc)
            ToolTip1.SetToolTip(Label_filtr_len_ext, str_loc)
            str_loc = "Установить время паузы (в секундах), во время которой прибор не будет анализировать изменение состояния входа после его тревожного срабатывания"
            ToolTip1.SetToolTip(TextBox_vxod_timeout_ext, str_loc)
            ToolTip1.SetToolTip(Label_vxod_timeout_ext, str_loc)
            ToolTip1.SetToolTip(CheckBox_vxod_norma_event_ext, "Установите ""галку"" для оповещения о восстановлении проводного входа (переход в состояние НОРМА)")
            str_loc = "Условие состояния НОРМА и ТРЕВОГА для проводного входа"
            ToolTip1.SetToolTip(Label_invert_ext, str_loc)
            ToolTip1.SetToolTip(ComboBox_invert_ext, str_loc)
            ToolTip1.SetToolTip(CheckBox_sms_vxod_ext, "Установите ""галку"" для sms-оповещения при нарушении/восстановлении входа")
            ToolTip1.SetToolTip(CheckBox_ring_vxod_ext, "Установите ""галку"" для оповещения звонком при нарушении входа")

            ' Second extra input section with _ext0 controls. Its texts are identical to the _ext
            ' section.
            ToolTip1.SetToolTip(CheckBox_vxod_proxodnoi_ext0, "Установите ""галку"" для режима ""проходной"": не формируем сигнал тревоги при его нарушении, если перед этим произошло нарушение любого другого датчика с задержкой тревоги.")
            ToolTip1.SetToolTip(CheckBox_vxod_24h_ext0, "Установите ""галку"" для режима ""круглосуточный"" - оповещение при тревоге как при ВКЛ, так и при ВЫКЛ охране группы, к которой принадлежит датчик")
            ToolTip1.SetToolTip(CheckBox_vxod_silent_ext0, "Установите ""галку"" для режима ""тихий"" - оповещение при тревоге без сигнала Сирены")
            str_loc = "Установить для входа задержку тревожного оповещения после его срабатывания. Если не ВЫКЛ охрану этого входа на протяжении этой задержки, то по ее истечению произойдет тревожное оповещение. 0 - ВЫКЛ задержка"
            ToolTip1.SetToolTip(TextBox_vxod_delay_ext0, str_loc)
            ToolTip1.SetToolTip(Label_vxod_delay_ext0, str_loc)
            ToolTip1.SetToolTip(Label_vxod_type_ext0, "Установите тип шлейфа (способ подключения)")
            ToolTip1.SetToolTip(ComboBox_vxod_type_ext0, "Типы шлейфа")
            ToolTip1.SetToolTip(Label_vxod_mode_ext0, "Установите режим входа")
            ToolTip1.SetToolTip(ComboBox_vxod_mode_ext0, "Режимы входа")
            str_loc = "Установите ""галку"" для принадлежности входа к группе-"
            ToolTip1.SetToolTip(CheckBox_vxod_gr1_ext0, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_vxod_gr2_ext0, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_vxod_gr3_ext0, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_vxod_gr4_ext0, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_vxod_gr5_ext0, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_vxod_gr6_ext0, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_vxod_gr7_ext0, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_vxod_gr8_ext0, str_loc & "8")
            str_loc = "Установить время (одна единица 10 милисекунд, диапазон 0..255), напротяжении которого вход должен непрерывно находится в новом состоянии после его измененеия, в результате чего принимается решение о его новом состоянии"
            ToolTip1.SetToolTip(TextBox_filtr_len_ext0, str_loc)
            ToolTip1.SetToolTip(Label_filtr_len_ext0, str_loc)
            str_loc = "Установить время паузы (в секундах), во время которой прибор не будет анализировать изменение состояния входа после его тревожного срабатывания"
            ToolTip1.SetToolTip(TextBox_vxod_timeout_ext0, str_loc)
            ToolTip1.SetToolTip(Label_vxod_timeout_ext0, str_loc)
            ToolTip1.SetToolTip(CheckBox_vxod_norma_event_ext0, "Установите ""галку"" для оповещения о восстановлении проводного входа (переход в состояние НОРМА)")
            str_loc = "Условие состояния НОРМА и ТРЕВОГА для проводного входа"
            ToolTip1.SetToolTip(Label_invert_ext0, str_loc)
            ToolTip1.SetToolTip(ComboBox_invert_ext0, str_loc)
            ToolTip1.SetToolTip(CheckBox_sms_vxod_ext0, "Установите ""галку"" для sms-оповещения при нарушении/восстановлении входа")
            ToolTip1.SetToolTip(CheckBox_ring_vxod_ext0, "Установите ""галку"" для оповещения звонком при нарушении входа")

            ' The schedule is set by clicking grid cells for each weekday and time; green marks a
            ' cell as on.
            ToolTip1.SetToolTip(Label_timetable, "Для установки расписания укажите мышкой необходимые клетки, соответственно выбранного дня недели и времени. Зеленый цвет - включено.")

            ' Analog input group row, built the same way as the other group rows.
            str_loc = "Установите ""галку"" для принадлежности аналогового входа к группе-"
            ToolTip1.SetToolTip(CheckBox_adc_group1, str_loc & "1")
            ToolTip1.SetToolTip(CheckBox_adc_group2, str_loc & "2")
            ToolTip1.SetToolTip(CheckBox_adc_group3, str_loc & "3")
            ToolTip1.SetToolTip(CheckBox_adc_group4, str_loc & "4")
            ToolTip1.SetToolTip(CheckBox_adc_group5, str_loc & "5")
            ToolTip1.SetToolTip(CheckBox_adc_group6, str_loc & "6")
            ToolTip1.SetToolTip(CheckBox_adc_group7, str_loc & "7")
            ToolTip1.SetToolTip(CheckBox_adc_group8, str_loc & "8")
            ' Vmin is 0 to 255 in 0.1 V units, so 120 means 12.0 V and the top of the range is
            ' 25.5 V. Crossing the value either way sends an SMS after a 2.5 s filter.
            str_loc = "Значение Vmin (от 0 до 255, цена единицы 0.1В). Если показания аналогового входа пересекают значение Vmin в любую сторону (повышение/понижение), то происходит sms-оповещение. Длина фильтра 2.5 сек."
            ToolTip1.SetToolTip(Label_adc_Vmin, str_loc)
            ToolTip1.SetToolTip(TextBox_adc_Vmin, str_loc)
            ' Vmax uses the same units, but 0 turns Vmax checking off.
            str_loc = "Значение Vmax (от 0 до 255, цена единицы 0.1В, значение 0 - выключен контроль Vmax). Если показания аналогового входа пересекают значение Vmax в любую сторону (повышение/понижение), то происходит sms-оповещение. Длина фильтра 2.5 сек."
            ToolTip1.SetToolTip(Label_adc_Vmax, str_loc)
            ToolTip1.SetToolTip(TextBox_adc_Vmax, str_loc)
            ' The chosen output stays active while the analog voltage lies between Vmin and Vmax.
            str_loc = "При необходимости укажите управляемый выход, который будет в активном состоянии при напряжении аналогового входа между Vmin и Vmax."
            ToolTip1.SetToolTip(Label_adc_output, str_loc)
            ToolTip1.SetToolTip(ComboBox_adc_output, str_loc)
            ' Ties a socket to a wired output that is set to normal mode or presence simulation,
            ' so switching that output also switches the socket.
            str_loc = "Установите ""галку"", если необходима синхронная работа розетки с проводным выходом контроллера, который настроен как ""обычный режим"" или ""имитация присутствия"", тоесть при управлении этим выходом будет автоматически управляться розетка."
            ToolTip1.SetToolTip(CheckBox_expert_sync_out, str_loc)
            str_loc = "При необходимости укажите Расписание, по которому будет работать розетка (настройте соответствующее Расписание и включите синхронизацию часов прибора через GPRS)."
            ToolTip1.SetToolTip(ComboBox_socket_timetable, str_loc)
            ToolTip1.SetToolTip(Label_socket_timetable, str_loc)

            ' This newer socket text allows up to 32 sockets, where the earlier code-entry text
            ' mentions four.
            str_loc = "Если используется приемопередатчик TRX-PRO, то есть возможность управления радиорозетками типа Expert light FHT-6868 (или аналогичные) в количестве до 32 штук."
            ToolTip1.SetToolTip(Label_expert_dip, str_loc)
            ' Whole group boxes get tips here. Switches 1 to 5 hold the remote's code and switches
            ' 6 to 10 the socket's own number; a checked box means the switch is on.
            str_loc = "Введите положение дип-переключателей-1..5 на радиорозетке - это есть код радиопередатчика пульта управления розетками (нет галки-ВЫКЛ, есть галка-ВКЛ)."
            ToolTip1.SetToolTip(GroupBox_expert_code, str_loc)
            str_loc = "Установите положение дип-переключателей-6..10 на радиорозетке, согласно фиксированной комбинации ее номера (нет галки-ВЫКЛ, есть галка-ВКЛ)."
            ToolTip1.SetToolTip(GroupBox_expert_number, str_loc)
        Catch ex As Exception
            ' Shows only the exception text, without the control that failed. After the message
            ' box is closed the method returns, and the remaining assignments are not attempted.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
