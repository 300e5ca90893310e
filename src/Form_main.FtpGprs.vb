' Moves the Config byte array to and from an FTP server and opens or closes a TCP session with a
' remote server for the form. Upload encodes Config into a local file of eight framed blocks, then
' FtpUploadFile sends that file. Download fetches the file into the same local folder, checks
' every frame and decodes it back into Config before show_config runs. The shared FTP_done flag is
' cleared by each caller before an FTP call and is set by FtpUploadFile and FTPDownloadFile only
' after success, which is how download_config knows it may parse. The connect button and
' RemoveClient open ConnectedClient sessions, keep them in clients and send the same two handshake
' frames, and client_start decides whether a dropped session is reopened. The remaining handlers
' filter name text boxes and store values into the entry selected by sensor.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Base folder on the FTP server; callers append the file name typed by the user as it stands.
    ''' </summary>
    Const FTP_URI As String = "ftp://configs.example/config/"
    ''' <summary>
    ''' Bytes of Config per block. download_config does not use this constant: it hardcodes 1024
    ''' bytes per block and a file size of 8272, so changing this value alone makes uploaded files
    ''' fail the download checks.
    ''' </summary>
    Const BLOCK_SIZE As Integer = 1024

#Region "config_variable"

#End Region

    'для загрузки и скачивания
    Private Sub FtpUploadFile(ByVal filetoupload As String, ByVal ftpuri As String, _
                               ByVal ftpusername As String, ByVal ftppassword As String)

        ' WebRequest.Create sits outside the Try, so a malformed URI throws to upload_config and
        ' then to the click handler's Catch instead of showing a message here.
        Dim ftprequest As FtpWebRequest = DirectCast(WebRequest.Create(ftpuri), FtpWebRequest)

        Try

            ftprequest.Method = WebRequestMethods.Ftp.UploadFile

            ftprequest.Credentials = New NetworkCredential(ftpusername, ftppassword)

            ' The whole file is read at once so ContentLength can be set to its exact size before
            ' the request stream opens.
            Dim filebuffer() As Byte = System.IO.File.ReadAllBytes(filetoupload)

            'Write data buffer to request stream
            ftprequest.ContentLength = filebuffer.Length
            ' The bytes go out in one Write, and disposing the request stream ends the upload
            ' data.
            Using requestStream As Stream = ftprequest.GetRequestStream()
                requestStream.Write(filebuffer, 0, filebuffer.Length)
                requestStream.Close()
            End Using

        Catch ex As Exception
            ' Any failure from reading the file to writing the stream shows its message and
            ' returns with FTP_done left as the caller set it, which is False.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        ' Reached only when every step above succeeded, so FTP_done marks a completed upload.
        FTP_done = True
        ' The confirmation is skipped while downloadClicked is True.
        If Not downloadClicked Then
            MessageBox.Show("Загрузка файла на сервер выполнена.")
        End If
    End Sub

    'Для скачивания
    Private Sub FTPDownloadFile(ByVal downloadpath As String, ByVal ftpuri As String, _
                               ByVal ftpusername As String, ByVal ftppassword As String)

        Dim request As WebClient = New WebClient()
        Dim data() As Byte
        request.Credentials = New NetworkCredential(ftpusername, ftppassword)
        ' DownloadData sits outside the Try, so a server or network error reaches the caller's
        ' Catch. Errors while writing the local file are shown below.
        data = request.DownloadData(ftpuri)
        Try
            ' File.Create replaces any local file of the same name, so the previous local copy is
            ' lost even if the new one later fails to parse.
            Using fs As FileStream = File.Create(downloadpath)
                fs.Write(data, 0, data.Length)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        ' Set only after the local file is complete; download_config parses the file only when
        ' this is True.
        FTP_done = True
        ' The confirmation is skipped while uploadClicked is True.
        If Not uploadClicked Then
            MessageBox.Show("Скачивание файла с сервера выполнено.")
        End If
    End Sub

    ''' <summary>
    ''' All three server buttons are disabled while one operation runs and re-enabled after the Try,
    ''' so they come back on both success and failure; an empty file name only shows a prompt.
    ''' </summary>
    Private Sub Button_server_upload_file_Click(sender As System.Object, e As System.EventArgs) Handles Button_server_upload_file.Click
        Try
            Button_server_delete_file.Enabled = False
            Button_server_download_file.Enabled = False
            Button_server_upload_file.Enabled = False

            If TextBox_server_file_name.Text.Length > 0 Then
                refresh_config()
                upload_config(TextBox_server_file_name.Text)
            Else : MsgBox("Введите имя файла!")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Button_server_delete_file.Enabled = True
        Button_server_download_file.Enabled = True
        Button_server_upload_file.Enabled = True

    End Sub

    ' кодирует Config блоками в файл file_name и загружает его на FTP-сервер
    Private Sub upload_config(ByVal file_name As String)
        ' bits holds the eight bits of the current byte, index 7 being the most significant;
        ' block_xor accumulates the check byte of the block being written.
        Dim bits(8) As Boolean : Dim block_xor As Byte = 0 : Dim header_byte As Byte

        ' The encoded file is written into the folder shown in Label_path and is left there after
        ' the upload.
        Dim str_path As String = Label_path.Text + "\" + file_name

        ' FileMode.Create truncates an existing file, and the Using closes the writer before
        ' FtpUploadFile reads the file back.
        Using writer As BinaryWriter = New BinaryWriter(File.Open(str_path, FileMode.Create))
            Dim temp As Byte

            Dim j As Integer = 0 : Dim i As Integer = 0 : Dim r As Integer
            ' Eight full blocks of Config(0) to Config(8191), 8272 bytes, as the download
            ' and the panel take them; the check byte Config(8192) is not sent.
            Dim last_index As Integer = Config.Length - 2

            ' j + BLOCK_SIZE * i is the absolute index into Config.
            Do While (j + BLOCK_SIZE * i) <= last_index

                ' j is the offset inside the block and i the block number; for example i = 2 and j
                ' = 5 read Config(2053).
                temp = Config(j + BLOCK_SIZE * i)

                ' At the start of each block the check byte is reset and the header is written:
                ' the four ASCII bytes "sTar", then the block number as two bytes, high byte
                ' first.
                If j = 0 Then
                    block_xor = 0
                    header_byte = Asc("s")
                    writer.Write(header_byte)
                    header_byte = Asc("T")
                    writer.Write(header_byte)
                    header_byte = Asc("a")
                    writer.Write(header_byte)
                    header_byte = Asc("r")
                    writer.Write(header_byte)
                    ' Both branches give the same two bytes, since i \ 256 is 0 when i is at most
                    ' 255; for the eight blocks download_config accepts, the high byte is 0, which
                    ' it requires.
                    If i > 255 Then
                        header_byte = i \ 256
                        writer.Write(header_byte)
                        header_byte = i Mod 256
                        writer.Write(header_byte)
                    Else
                        header_byte = 0
                        writer.Write(header_byte)
                        header_byte = i
                        writer.Write(header_byte)
                    End If
                End If
                ' The check byte is the XOR of the plain Config bytes, taken before the transform
                ' below, so download_config compares it against the XOR of the decoded bytes.
                block_xor = block_xor Xor temp

                'reverse
                Dim number As Byte
                ' The transform swaps the two nibbles and inverts every bit. Example: 0x12 swaps
                ' to 0x21 and inverts to 0xDE. Applying it twice gives back the input, which is
                ' why download_config decodes with the same steps.
                number = temp

                ' The bits are peeled off from the most significant down: after each set bit its
                ' weight is subtracted, so number stays below the next divisor and every quotient
                ' r is 0 or 1.
                r = number \ 128
                If r = 1 Then
                    bits(7) = True
                Else : bits(7) = False
                End If
                If r = 0 Then
                    r = number \ 64
                Else : number = number - 128
                    r = number \ 64
                End If
                If r = 1 Then
                    bits(6) = True
                Else : bits(6) = False
                End If
                If r = 0 Then
                    r = number \ 32
                Else : number = number - 64
                    r = number \ 32
                End If
                If r = 1 Then
                    bits(5) = True
                Else : bits(5) = False
                End If
                If r = 0 Then
                    r = number \ 16
                Else : number = number - 32
                    r = number \ 16
                End If
                If r = 1 Then
                    bits(4) = True
                Else : bits(4) = False
                End If
                If r = 0 Then
                    r = number \ 8
                Else : number = number - 16
                    r = number \ 8
                End If
                If r = 1 Then
                    bits(3) = True
                Else : bits(3) = False
                End If
                If r = 0 Then
                    r = number \ 4
                Else : number = number - 8
                    r = number \ 4
                End If
                If r = 1 Then
                    bits(2) = True
                Else : bits(2) = False
                End If
                If r = 0 Then
                    r = number \ 2
                Else : number = number - 4
                    r = number \ 2
                End If
                If r = 1 Then
                    bits(1) = True
                Else : bits(1) = False
                End If
                If r = 0 Then
                    r = number \ 1
                Else : number = number - 2
                    r = number \ 1
                End If
                If r = 1 Then
                    bits(0) = True
                Else : bits(0) = False
                End If

                ' Input bits 3 to 0 become output bits 7 to 4 and input bits 7 to 4 become output
                ' bits 3 to 0, each weight added only when the input bit is clear, which gives the
                ' inversion.
                r = 0
                If bits(3) = False Then
                    r = r + 128
                End If
                If bits(2) = False Then
                    r = r + 64
                End If
                If bits(1) = False Then
                    r = r + 32
                End If
                If bits(0) = False Then
                    r = r + 16
                End If
                If bits(7) = False Then
                    r = r + 8
                End If
                If bits(6) = False Then
                    r = r + 4
                End If
                If bits(5) = False Then
                    r = r + 2
                End If
                If bits(4) = False Then
                    r = r + 1
                End If
                ' r is at most 255 here, so CByte cannot overflow.
                temp = CByte(r)
                'reverse end

                writer.Write(temp)

                j = j + 1
                ' After the 1024th byte of a block the trailer follows: the check byte, then the
                ' ASCII bytes "EnD". A block is 4 + 2 + 1024 + 1 + 3 = 1034 bytes, so eight blocks
                ' give the 8272 bytes download_config expects. The trailer is written only on a
                ' full block, so the number of Config bytes sent must be a multiple of 1024 to
                ' keep every block framed.
                If j = BLOCK_SIZE Then
                    temp = block_xor
                    writer.Write(temp)

                    ' j restarts and i advances, so the next pass writes the next block's header;
                    ' the loop ends once the absolute index passes last_index.
                    j = 0
                    i = i + 1

                    header_byte = Asc("E")
                    writer.Write(header_byte)
                    header_byte = Asc("n")
                    writer.Write(header_byte)
                    header_byte = Asc("D")
                    writer.Write(header_byte)
                End If

            Loop
        End Using

        ' Cleared before the call, since FtpUploadFile sets it only on success and never resets
        ' it.
        FTP_done = False
        Call FtpUploadFile(str_path, FTP_URI + file_name, FTP_USERNAME, FTP_PASSWORD)
    End Sub

    ''' <summary>
    ''' Same button locking and empty-name check as the upload handler.
    ''' </summary>
    Private Sub Button_server_download_file_Click(sender As System.Object, e As System.EventArgs) Handles Button_server_download_file.Click
        Try
            Button_server_delete_file.Enabled = False
            Button_server_download_file.Enabled = False
            Button_server_upload_file.Enabled = False

            If TextBox_server_file_name.Text.Length > 0 Then
                download_config(TextBox_server_file_name.Text)
            Else : MsgBox("Введите имя файла!")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Button_server_delete_file.Enabled = True
        Button_server_download_file.Enabled = True
        Button_server_upload_file.Enabled = True
    End Sub

    ' скачивает файл file_name с FTP-сервера, раскодирует его в Config и показывает настройки
    Private Sub download_config(ByVal file_name As String)
        Try
            ' The download lands at the same local path that upload_config writes to, replacing
            ' any file of that name.
            Dim str_path As String = Label_path.Text + "\" + file_name
            ' FTPDownloadFile sets FTP_done only after the file is written locally. A local
            ' write failure shows its message there and leaves FTP_done False.
            FTP_done = False
            Call FTPDownloadFile(str_path, FTP_URI + file_name, FTP_USERNAME, FTP_PASSWORD)

            ' One format-error message is shown for every failed check below.
            Dim msg As String = "НЕВЕРНЫЙ ФОРМАТ ФАЙЛА!!!"
            ' Parsing starts only after a complete local write; a failed DownloadData throws into
            ' the Catch below before this point.
            If FTP_done Then
                ' bits and block_xor play the same roles as in upload_config, here for the decoded
                ' block.
                Dim bits(8) As Boolean : Dim block_xor As Byte

                Dim index As Integer = 0
                Dim block As Integer = 0
                Dim k As Integer = 0

                ' The reader is opened outside a Using, so the size check closes it explicitly
                ' before leaving.
                Dim reader As BinaryReader = New BinaryReader(File.Open(str_path, FileMode.Open))
                Dim temp As Byte : Dim count As Integer

                count = reader.BaseStream.Length

                ' 8272 is eight blocks of 1034 bytes; any other size is rejected before Config is
                ' touched.
                If count <> 8272 Then
                    MsgBox(msg)
                    reader.Close()
                    Exit Try
                End If

                ' From here Exit Try leaves through the Using, which closes the reader. Config is
                ' written byte by byte as blocks decode, so a failing header check in block 3
                ' leaves blocks 0 to 2, Config(0) to Config(3071), already replaced and skips
                ' show_config.
                Using reader
                    For block = 0 To 7

                        ' Each block must start with "sTar", then 0, then the block number,
                        ' matching upload_config's header.
                        temp = reader.ReadByte
                        If temp <> Asc("s") Then
                            MsgBox(msg)
                            Exit Try
                        End If
                        temp = reader.ReadByte
                        If temp <> Asc("T") Then
                            MsgBox(msg)
                            Exit Try
                        End If
                        temp = reader.ReadByte
                        If temp <> Asc("a") Then
                            MsgBox(msg)
                            Exit Try
                        End If
                        temp = reader.ReadByte
                        If temp <> Asc("r") Then
                            MsgBox(msg)
                            Exit Try
                        End If
                        temp = reader.ReadByte
                        If temp <> 0 Then
                            MsgBox(msg)
                            Exit Try
                        End If
                        temp = reader.ReadByte
                        If temp <> CByte(block) Then
                            MsgBox(msg)
                            Exit Try
                        End If

                        block_xor = 0

                        For k = 0 To 1023
                            ' Same nibble swap and inversion as in upload_config; since it undoes
                            ' itself, the decoded byte is the original Config value.
                            temp = reader.ReadByte
                            'reverse
                            Dim number As Byte
                            number = temp
                            Dim r As Integer

                            r = number \ 128
                            If r = 1 Then
                                bits(7) = True
                            Else : bits(7) = False
                            End If
                            If r = 0 Then
                                r = number \ 64
                            Else : number = number - 128
                                r = number \ 64
                            End If
                            If r = 1 Then
                                bits(6) = True
                            Else : bits(6) = False
                            End If
                            If r = 0 Then
                                r = number \ 32
                            Else : number = number - 64
                                r = number \ 32
                            End If
                            If r = 1 Then
                                bits(5) = True
                            Else : bits(5) = False
                            End If
                            If r = 0 Then
                                r = number \ 16
                            Else : number = number - 32
                                r = number \ 16
                            End If
                            If r = 1 Then
                                bits(4) = True
                            Else : bits(4) = False
                            End If
                            If r = 0 Then
                                r = number \ 8
                            Else : number = number - 16
                                r = number \ 8
                            End If
                            If r = 1 Then
                                bits(3) = True
                            Else : bits(3) = False
                            End If
                            If r = 0 Then
                                r = number \ 4
                            Else : number = number - 8
                                r = number \ 4
                            End If
                            If r = 1 Then
                                bits(2) = True
                            Else : bits(2) = False
                            End If
                            If r = 0 Then
                                r = number \ 2
                            Else : number = number - 4
                                r = number \ 2
                            End If
                            If r = 1 Then
                                bits(1) = True
                            Else : bits(1) = False
                            End If
                            If r = 0 Then
                                r = number \ 1
                            Else : number = number - 2
                                r = number \ 1
                            End If
                            If r = 1 Then
                                bits(0) = True
                            Else : bits(0) = False
                            End If

                            r = 0
                            If bits(3) = False Then
                                r = r + 128
                            End If
                            If bits(2) = False Then
                                r = r + 64
                            End If
                            If bits(1) = False Then
                                r = r + 32
                            End If
                            If bits(0) = False Then
                                r = r + 16
                            End If
                            If bits(7) = False Then
                                r = r + 8
                            End If
                            If bits(6) = False Then
                                r = r + 4
                            End If
                            If bits(5) = False Then
                                r = r + 2
                            End If
                            If bits(4) = False Then
                                r = r + 1
                            End If
                            temp = CByte(r)
                            'reverse end

                            block_xor = block_xor Xor temp

                            ' index runs on across all blocks from 0 to 8191, so Config must hold
                            ' at least 8192 bytes.
                            Config(index) = temp
                            index = index + 1

                        Next

                        ' The byte after the data must equal the XOR of the decoded block; a
                        ' mismatch means a changed or misread byte.
                        temp = reader.ReadByte
                        If temp <> block_xor Then
                            MsgBox(msg)
                            Exit Try
                        End If

                        ' Each block must end with "EnD".
                        temp = reader.ReadByte
                        If temp <> Asc("E") Then
                            MsgBox(msg)
                            Exit Try
                        End If
                        temp = reader.ReadByte
                        If temp <> Asc("n") Then
                            MsgBox(msg)
                            Exit Try
                        End If
                        temp = reader.ReadByte
                        If temp <> Asc("D") Then
                            MsgBox(msg)
                            Exit Try
                        End If
                    Next
                End Using
                ' Reached only when all eight blocks passed, so show_config displays a fully
                ' replaced Config.
                show_config()
                MsgBox("Настройки считаны успешно")
            End If
        Catch ex As Exception
            ' Shows download and file access errors; Config may already be partly overwritten when
            ' an error comes from the reading loop.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The typed name is used directly under FTP_URI, and FTP_done is cleared first, as before the
    ''' other transfers.
    ''' </summary>
    Private Sub Button_server_delete_file_Click(sender As System.Object, e As System.EventArgs) Handles Button_server_delete_file.Click
        Try
            Button_server_delete_file.Enabled = False
            Button_server_download_file.Enabled = False
            Button_server_upload_file.Enabled = False

            If TextBox_server_file_name.Text.Length > 0 Then
                FTP_done = False
                Call FtpDeleteFile(FTP_URI + TextBox_server_file_name.Text, FTP_USERNAME, FTP_PASSWORD)
            Else : MsgBox("Введите имя файла!")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Button_server_delete_file.Enabled = True
        Button_server_download_file.Enabled = True
        Button_server_upload_file.Enabled = True
    End Sub

    ''' <summary>
    ''' Keeps the iButton name to printable ASCII and at most len_ibutton_name characters, then
    ''' stores it in the entry sensor - 1, so sensor counts from 1; an empty box stores an empty
    ''' name.
    ''' </summary>
    Private Sub TextBox_ibutton_name_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_ibutton_name.TextChanged
        Try
            Dim s As String
            Dim i As Integer
            Dim asc_simb As Integer
            s = TextBox_ibutton_name.Text

            If s <> "" Then
                For i = 1 To Len(s)
                    If (Len(s) <> 0) Then
                        ' s is a copy taken before any cut, so the loop keeps scanning the
                        ' original text even after Text has been shortened.
                        asc_simb = Asc(Mid(s, i, 1))
                        ' The three ranges join into codes 32 to 126.
                        If (asc_simb >= 32 And asc_simb <= 64) Or (asc_simb >= 65 And asc_simb <= 96) Or (asc_simb >= 97 And asc_simb <= 126) Then

                        Else
                            ' The first character outside that range cuts the text just before it;
                            ' for example "ab", a tab, "c" becomes "ab". Setting Text raises
                            ' TextChanged again, so the handler runs once more on the shortened
                            ' text.
                            TextBox_ibutton_name.Text = Mid(TextBox_ibutton_name.Text, 1, i - 1)
                        End If
                    End If
                Next
                ' The length cap is applied after the character filter; a cut here also re-enters
                ' this handler.
                If Len(TextBox_ibutton_name.Text) > len_ibutton_name Then
                    TextBox_ibutton_name.Text = Mid(TextBox_ibutton_name.Text, 1, len_ibutton_name)
                Else

                End If

            End If

            ' Runs on every change, including the nested calls caused by the cuts above, so the
            ' stored name ends up as the final text.
            IButton_cfg(sensor - 1).name = TextBox_ibutton_name.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same filtering as the iButton name, capped at len_owner_name and stored in owner_cfg(sensor
    ''' - 1).
    ''' </summary>
    Private Sub TextBox_owner_name_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_owner_name.TextChanged
        Try
            Dim s As String
            Dim i As Integer
            Dim asc_simb As Integer
            s = TextBox_owner_name.Text

            If s <> "" Then
                For i = 1 To Len(s)
                    If (Len(s) <> 0) Then
                        asc_simb = Asc(Mid(s, i, 1))
                        If (asc_simb >= 32 And asc_simb <= 64) Or (asc_simb >= 65 And asc_simb <= 96) Or (asc_simb >= 97 And asc_simb <= 126) Then

                        Else
                            TextBox_owner_name.Text = Mid(TextBox_owner_name.Text, 1, i - 1)
                        End If
                    End If
                Next
                If Len(TextBox_owner_name.Text) > len_owner_name Then
                    TextBox_owner_name.Text = Mid(TextBox_owner_name.Text, 1, len_owner_name)
                Else

                End If

            End If
            owner_cfg(sensor - 1).name = TextBox_owner_name.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox_owner_sms_first_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_owner_sms_first.CheckedChanged
        ' Written straight into the entry chosen by sensor, with the same sensor - 1 offset as the
        ' name handlers.
        owner_cfg(sensor - 1).sms_first = CheckBox_owner_sms_first.Checked
    End Sub

    ''' <summary>
    ''' One-shot: the label is reset to its bare caption and the timer stops itself, so it must be
    ''' enabled again for the next reset.
    ''' </summary>
    Private Sub Timer_rf_data_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_rf_data.Tick
        Try

            Label_rf_data.Text = "Радиоприемник: "
            Timer_rf_data.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles the server session based on the connected flag. The IMEI, code and server are saved
    ''' to the registry under HKEY_CURRENT_USER before any connection attempt, so they are kept even
    ''' when connecting fails.
    ''' </summary>
    Private Sub Button_server_Click(sender As System.Object, e As System.EventArgs) Handles Button_server.Click
        Button_server.Enabled = False
        Try


            Button_server.Enabled = False

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "imei", TextBox_imei.Text)

            ' online_server is kept in a field so RemoveClient can reconnect to the same host.
            online_server = TextBox_tcp_server.Text
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "code", TextBox_code_.Text)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & MY_REGISTRY_SUBKEY, "tcp_server", TextBox_tcp_server.Text)

            If Not connected Then
                ' The connection is made first, so a server that can't be reached leaves the state
                ' as it was and only the message of the Catch below shows.
                Dim TCP_Client As New TcpClient(online_server, online_server_port)

                Try
                    Dim dt As DateTime = DateTime.Now
                    ' Replace turns the current time into text in the current culture; colons,
                    ' spaces, dots and both slashes become "-", so the time can sit inside a file
                    ' name.
                    Dim date_time As String = Replace(dt, ":", "-")
                    date_time = Replace(date_time, " ", "-")
                    date_time = Replace(date_time, ".", "-")
                    date_time = Replace(date_time, "\", "-")
                    date_time = Replace(date_time, "/", "-")
                    ' The log path is built from HW, IMEI and SW with dots turned into
                    ' underscores; any failure in this block is ignored and the connection goes
                    ' ahead.
                    File_Name_log = Label_path.Text + "\" + Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_log_" + date_time + ".txt"
                    Mode = DebugMode
                Catch ex As Exception

                End Try


                ' The state flips only after the TcpClient constructor succeeded.
                connected = True
                Button_download.Enabled = True
                Button_upload.Enabled = True
                Button_server.Text = "Отсоединиться"
                TextBox_code_.Enabled = False
                TextBox_imei.Enabled = False
                TextBox_tcp_server.Enabled = False

                Label_current_data.Visible = True
                Label_current_data.Text = ""

                ' The session object receives the form and gets messageReceived attached before it
                ' is added to clients, so data it reports is queued.
                connClient = New ConnectedClient(TCP_Client, Me, True)
                AddHandler connClient.dataReceived, AddressOf messageReceived
                clients.Add(connClient)
                connClient.imei = TextBox_imei.Text

                ' Frames have the form "{IMEI/COMMAND:text;/MIDALIO-CONFIGURATOR}" plus a newline.
                ' The second frame appends "70" directly to the code, so code 1234 sends
                ' "COMMAND:123470;".
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:;/MIDALIO-CONFIGURATOR}" + vbNewLine)
                connClient.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + TextBox_code_.Text + "70;/MIDALIO-CONFIGURATOR}" + vbNewLine)

                ' client_start tells RemoveClient that this session should be reopened if it
                ' drops.
                client_start = True

            Else

                Try
                    ' The mode switch is wrapped so an error here does not stop the disconnect.
                    Mode = UsbIdleMode
                Catch ex As Exception

                End Try

                connected = False
                ' The download and upload buttons stay enabled when COMconnected is True.
                If Not COMconnected Then
                    Button_download.Enabled = False
                    Button_upload.Enabled = False
                End If
                Button_server.Text = "Соединиться"


                TextBox_code_.Enabled = True
                TextBox_imei.Enabled = True
                TextBox_tcp_server.Enabled = True

                ' client_start is cleared before the sockets close; RemoveClient reconnects only
                ' while it is True.
                client_start = False

                Label_current_data.Visible = False

                Dim client As ConnectedClient
                ' Every client in clients is closed, not only connClient.
                For Each client In clients
                    client.CloseSocket()
                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Button_server.Enabled = True
    End Sub

    ''' <summary>
    ''' Only queues the event; each item is a five-element array in the order sender, message,
    ''' remove_client, imei, Nothing, and that order is the layout readers of DataQueue take apart.
    ''' </summary>
    Private Sub messageReceived(ByVal sender As ConnectedClient, ByVal message As String, ByVal remove_client As Boolean, ByVal imei As String)
        Try
            DataQueue.Enqueue(New Object() {sender, message, remove_client, imei, Nothing})
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Drops a session from clients and, while client_start is True and the IMEI matches the text
    ''' box, opens a replacement to online_server and repeats the handshake.
    ''' </summary>
    Public Sub RemoveClient(ByVal client As ConnectedClient, ByVal imei As String)
        Try
            ' A client not in the list is ignored and never reconnected, so a second removal of
            ' the same client does nothing.
            If clients.Contains(client) Then
                clients.Remove(client)

                If client_start Then
                    If TextBox_imei.Text = imei Then
                        'восстановление подключения GRPS клиента
                        Dim TCP_Client_1 As New TcpClient(online_server, online_server_port)
                        Dim connClient_1 As New ConnectedClient(TCP_Client_1, Me, True)
                        AddHandler connClient_1.dataReceived, AddressOf messageReceived
                        clients.Add(connClient_1)
                        connClient_1.imei = TextBox_imei.Text
                        ' connClient is repointed so later sends go through the new session.
                        connClient = connClient_1

                        connClient_1.SendMessage("{" + TextBox_imei.Text + "/COMMAND:;/MIDALIO-CONFIGURATOR}" + vbNewLine)
                        connClient_1.SendMessage("{" + TextBox_imei.Text + "/COMMAND:" + TextBox_code_.Text + "70;/MIDALIO-CONFIGURATOR}" + vbNewLine)

                    End If
                End If
            End If
        Catch ex As Exception
            ' A failed reconnect throws from the TcpClient constructor and is shown here; the old
            ' client is already removed and connected stays True.
            MessageBox.Show(ex.ToString())
        End Try
    End Sub


    End Class
