' Loads, saves and transfers the device configuration held in the shared Config byte array.
' Opening a file fills Config, checks it with Check_config and shows it with show_config. Saving
' and downloading first call refresh_config so that Config matches the form. Upload and download
' use the serial port when COMconnected is set, or otherwise a network client when connected is
' set. Both build file names from HW, IMEI, SW and a timestamp, with a letter marking the
' operation: s for save, u for upload, d for download.
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ' подгружается и сохраняется файл конфигурации
    ' загрузка файла конфигурации
    Private Sub Button_open_file_Click(sender As System.Object, e As System.EventArgs) Handles Button_open_file.Click

        Try

            ' OpenFile returns an empty string both on cancel and after an error it has already
            ' reported, so this single check covers both cases.
            Dim fname As String = OpenFile()
            If fname = "" Then
                MsgBox("Вы не выбрали файл!")
            Else
                Using reader As System.IO.FileStream = System.IO.File.OpenRead(fname)
                    ' At most Config.Length bytes are read into the existing buffer in place, so
                    ' the file must not be larger than the buffer to load fully.
                    reader.Read(Config, 0, Config.Length)
                End Using
                ' Only a buffer that passes the checksum is displayed, but a failed file stays in
                ' Config.
                If Not Check_config() Then
                    MsgBox("ОШИБКА КОНТРОЛЬНОЙ СУММЫ!!!")
                Else
                    show_config()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    Public Function OpenFile() As String
        Dim file As String = ""
        Try
            Dim reader As OpenFileDialog = New OpenFileDialog
            reader.Filter = "MIDALIO-PRO Format (*.p_c)|*.p_c"
            ' The dialog opens in the folder shown in Label_path, the same folder used by the
            ' save, upload and download names.
            reader.InitialDirectory = Label_path.Text
            If reader.ShowDialog = DialogResult.OK Then
                file = reader.FileName
            End If
            Return file
        Catch ex As Exception
            MsgBox(ex.Message)
            Return file
        End Try
    End Function

    ' Сохранение конфигурации в файл
    ' сохранение файла конфигурации
    Private Sub Button_save_file_Click(sender As System.Object, e As System.EventArgs) Handles Button_save_file.Click
        Try

            ' The timestamp is taken before refresh_config, so the name reflects the moment the
            ' button was pressed.
            Dim ctime As DateTime = System.DateTime.Now()

            ' Сохраняем конфигурацию в кэше
            refresh_config()

            ' формирование имени файла из даты и времени загрузки данных и IMEI
            ' если имя времени содержит имя файла запрещенное символы их заменяем
            Dim ftime As String = Replace(CType(ctime, String), ":", "-")
            ' The time text comes from the current culture, so every separator a culture might use
            ' is turned into a dash, e.g. 14:07:09 becomes 14-07-09.
            ftime = Replace(ftime, " ", "-")
            ftime = Replace(ftime, ".", "-")
            ftime = Replace(ftime, "\", "-")
            ftime = Replace(ftime, "/", "-")
            ' The name becomes HW_IMEI_SW_s_time, with dots in each identifier changed to
            ' underscores so they do not look like an extension.
            ftime = Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_s_" + ftime

            SaveFileDialog1.Filter = "MIDALIO-PRO Format (*.p_c)|*.p_c"
            SaveFileDialog1.FileName = ftime
            SaveFileDialog1.InitialDirectory = Label_path.Text

            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' FileMode.Create overwrites an existing file of the same name.
                Using writer As System.IO.FileStream = New System.IO.FileStream(SaveFileDialog1.FileName, System.IO.FileMode.Create)
                    writer.Write(Config, 0, Config.Length)
                End Using
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' передача файла конфигурации в терминал

    Private Sub Button_upload_Click(sender As System.Object, e As System.EventArgs) Handles Button_upload.Click

        Try

            ' проверяем что открыто локальное подключение

            If COMconnected = True Then
                Dim ctime As DateTime = System.DateTime.Now()

                ' Disabling the button blocks a second upload until other code turns it back on.
                Button_upload.Enabled = False

                Button_start.Enabled = True
                Button_stop.Enabled = False

                Button_start_state.Enabled = True
                Button_stop_state.Enabled = False


                Dim ftime As String = Replace(CType(ctime, String), ":", "-")
                ftime = Replace(ftime, ":", "-")
                ftime = Replace(ftime, " ", "-")
                ftime = Replace(ftime, ".", "-")
                ftime = Replace(ftime, "\", "-")
                ftime = Replace(ftime, "/", "-")
                ' Unlike the save name, this one is a full path with extension under Label_path
                ' and is kept in File_Name_load for later use.
                File_Name_load = Label_path.Text + "\" + Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_u_" + ftime + ".p_c"
                ' Mode is assigned before the command goes out.
                Mode = UploadConfigMode
                port.SendCommand(UploadConfig_Command)


            ElseIf connected = True Then
                Button_upload.Enabled = False
                ' The flags record that a network upload was requested and is not yet finished.
                uploadClicked = True
                uploadDone = False
                ' Sends "{<imei>/COMMAND:<code>UPLOAD<imei>u;/MIDALIO-CONFIGURATOR}" with CRLF,
                ' where the IMEI and code come from the text boxes.
                connClient.SendMessage("{" & TextBox_imei.Text & "/" & "COMMAND:" & TextBox_code_.Text & "UPLOAD" & TextBox_imei.Text & "u;/MIDALIO-CONFIGURATOR}" & vbCrLf)


            End If

        Catch ex As Exception
            ' Re-enabling lets the user retry after a failure.
            Button_upload.Enabled = True
            MsgBox(ex.Message)
        End Try
    End Sub

    ' передача настроек в прибор: по кабелю или через FTP-сервер по GPRS
    Private Sub Button_download_Click(sender As System.Object, e As System.EventArgs) Handles Button_download.Click
        Try
            ' Config is refreshed from the form first, so both transfer paths send current values.
            refresh_config()
            If COMconnected = True Then
                ' Uses a fixed Format pattern instead of the culture-dependent conversion used by
                ' save and upload.
                File_Name_load = Label_path.Text + "\" + Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_d_" + Format(Now, "dd-MM-yyyy-HH-mm-ss") + ".p_c"
                Button_download.Enabled = False
                Mode = DownloadConfigMode
                port.SendCommand(DownloadConfig_Command)
                ' The raw Config bytes follow directly after the download command.
                port.SendData(Config)
            ElseIf connected = True Then
                Button_download.Enabled = False
                downloadClicked = True
                downloadDone = False
                ' The file is named IMEI plus d. The DOWNLOAD command is sent only if FTP_done is
                ' set afterwards, otherwise the flags and button are reset.
                upload_config(TextBox_imei.Text & "d")
                If FTP_done Then
                    connClient.SendMessage("{" & TextBox_imei.Text & "/" & "COMMAND:" & TextBox_code_.Text & "DOWNLOAD" & TextBox_imei.Text & "d;/MIDALIO-CONFIGURATOR}" & vbCrLf)
                Else
                    downloadClicked = False
                    Button_download.Enabled = True
                End If
            End If
        Catch ex As Exception
            Button_download.Enabled = True
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
