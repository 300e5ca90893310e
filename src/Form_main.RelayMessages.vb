' Handles each message from a connected client: a removal request drops the client, a reply
' starting with COMMAND_PREF finishes a pending FTP settings upload or download, and other text is
' passed to doGUI as output. A message with one braced, comma-separated payload then refreshes the
' GUI and gets a command reply back through the same client. The upload and download flags,
' buttons and the IMEI text box are shared form state that processMessage reads and resets.
Imports System.Net.Sockets

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

#Region "incoming messages"

    Private Sub processMessage(sender As ConnectedClient, message As String, remove_client As Boolean, imei As String)

        Try

            Dim unknownMessage As Boolean = False
            ' On removal, message is ignored and only imei matters: the GUI is told first, then
            ' the client is dropped.
            If remove_client = True Then
                Dim mp As New mesage_properties_str
                mp.message = imei
                mp.options = REMOVE_CLIENT_GUI
                doGUI(mp)
                RemoveClient(sender, imei)

            Else

                ' Checking the length first keeps Substring from throwing on short messages. A
                ' message exactly equal to the prefix is not treated as a command reply.
                If message.Length > COMMAND_PREF.Length AndAlso message.Substring(0, COMMAND_PREF.Length).Equals(COMMAND_PREF) Then
                    ' ответ прибора на чтение (UPLOAD) или запись (DOWNLOAD) настроек через FTP
                    If message.Contains("ERROR") And (uploadClicked Or downloadClicked) Then
                        ' An error reply during a pending transfer clears both flags and
                        ' re-enables both buttons, so either action can be started again.
                        uploadClicked = False
                        downloadClicked = False
                        Button_upload.Enabled = True
                        Button_download.Enabled = True
                        MsgBox(message)
                    ElseIf uploadClicked Then
                        ' The settings file named by the IMEI plus "u" is fetched before it is
                        ' deleted from the FTP server; reversing these calls would lose the file.
                        download_config(TextBox_imei.Text & "u")
                        FtpDeleteFile(FTP_URI + TextBox_imei.Text & "u", FTP_USERNAME, FTP_PASSWORD)
                        uploadClicked = False
                        uploadDone = True
                        Button_upload.Enabled = True
                    ElseIf downloadClicked Then
                        ' For a download, only the "d" file is removed, and the success box is
                        ' shown after the buttons are re-enabled.
                        FtpDeleteFile(FTP_URI + TextBox_imei.Text & "d", FTP_USERNAME, FTP_PASSWORD)
                        downloadClicked = False
                        downloadDone = True
                        Button_download.Enabled = True
                        MsgBox("Настройки записаны успешно")
                    End If
                Else
                    Dim mp As New mesage_properties_str
                    mp.message = message
                    mp.options = APPEND_OUTPUT
                    doGUI(mp)

                End If


                ' Example: "x{123,1,5}\r\n" splits into two parts, then "123,1,5" and "\r\n", so
                ' message becomes "{123,1,5}" and parts2 is "123", "1", "5". Anything with no
                ' brace pair, or with more than one, is marked unknown.
                Dim parts() = Split(message, "{")
                If parts.Length = 2 Then
                    Dim parts1() = Split(parts(1), "}")
                    If parts1.Length = 2 Then
                        message = "{" & parts1(0) & "}"

                        Dim parts2() = Split(parts1(0), ",")
                        If parts2.Length > 1 Then
                            'OK, this is probably a packet from T-Cone
                            '0 - identity
                            '1 - alive serial port check
                            '2, 3, 4, ... - data
                            If (parts2(0).Equals(sender.imei) = False) Then
                                Dim mp As New mesage_properties_str
                                mp.message = "Ошибка в сокете " & sender.imei & ", получен пакет: " & message
                                mp.options = APPEND_INFO
                                doGUI(mp)
                            End If

                            Dim mp2 As New mesage_properties_str
                            mp2.message = parts1(0)
                            mp2.options = REFRESH_GUI
                            doGUI(mp2)

                            ' Every accepted packet is answered on the same socket, addressed with
                            ' the socket's own IMEI.
                            sender.SendMessage("{" & sender.imei & "/COMMAND:;/MIDALIO-CONFIGURATOR}" & vbNewLine)


                        Else
                            unknownMessage = True

                        End If

                    Else
                        unknownMessage = True

                    End If

                Else
                    unknownMessage = True

                End If

                ' This repeats the prefix test on message, which by now may have been cut down to
                ' the braced payload.
                If message.Length > COMMAND_PREF.Length AndAlso message.Substring(0, COMMAND_PREF.Length).Equals(COMMAND_PREF) Then
                    unknownMessage = False

                End If

                If unknownMessage Then
                    Dim mp As New mesage_properties_str
                    mp.message = "Неизвестный формат пакета: " & message
                    mp.options = APPEND_INFO
                    doGUI(mp)

                End If


            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)

        End Try

    End Sub

#End Region

#Region "aux functions"

    ''' <summary>
    ''' Linear search that returns the first client whose imei matches, or Nothing when none does or
    ''' when enumeration throws.
    ''' </summary>
    Private Function GetClientByIMEI(name As String) As ConnectedClient

        Try

            For Each client In clients
                If client.imei = name Then
                    Return client

                End If

            Next

        Catch ex As Exception
            MessageBox.Show(ex.ToString)

        End Try


        Return Nothing

    End Function

    Private Sub doGUI(data As mesage_properties_str)

        Try

            ' Only REFRESH_GUI reaches the screen; the other options are ignored here.
            If data.options = REFRESH_GUI Then
                RefreshGUI(data.message)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Parses s as hexadecimal and returns its binary digits left-padded to eight. Example: "A"
    ''' gives 10, then "1010", then "00001010". Longer results such as "1FF" giving "111111111" are
    ''' returned as they are. Text that does not parse shows the exception and returns "".
    ''' </summary>
    Private Function hex_8bits(s As String) As String

        hex_8bits = ""

        Try

            Dim val As Integer = Convert.ToInt32(s, 16)

            ' Convert integer to Base-2 string (Binary).
            Dim res As String
            res = Convert.ToString(val, 2)
            hex_8bits = res

            'включаем ведущие нули
            If hex_8bits.Length = 1 Then
                hex_8bits = "0000000" & hex_8bits
            End If

            If hex_8bits.Length = 2 Then
                hex_8bits = "000000" & hex_8bits
            End If

            If hex_8bits.Length = 3 Then
                hex_8bits = "00000" & hex_8bits
            End If

            If hex_8bits.Length = 4 Then
                hex_8bits = "0000" & hex_8bits
            End If

            If hex_8bits.Length = 5 Then
                hex_8bits = "000" & hex_8bits
            End If

            If hex_8bits.Length = 6 Then
                hex_8bits = "00" & hex_8bits
            End If

            If hex_8bits.Length = 7 Then
                hex_8bits = "0" & hex_8bits
            End If


        Catch ex As Exception
            MessageBox.Show(ex.ToString)

        End Try

    End Function

#End Region

End Class
