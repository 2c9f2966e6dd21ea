' This partial form class runs a send-date picker and an MMS image slot. The day buttons step the
' day text box by one, but only when the stepped year-month-day string is still a real date. When
' it is, they refresh the fpsSEND_DATE calendar and call SET_SENDDATETIME. OK passes the date
' shown in lblSEND_DATETIME to RESERVEDATETIME_SELECT, and cancel passes the current time. The
' image slot's Tag holds the chosen file path, and that state decides whether a click picks a file
' or opens the viewer. The remaining handlers swap button background images for pressed, hover and
' released states.
Partial Public Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The candidate date is checked before anything changes, so the box can never hold an
    ''' impossible day. For example, in a 30-day month, day 30 builds day 31; IsDate rejects it and
    ''' the click does nothing. Days are padded to two digits, so day "9" becomes "10" and day "1"
    ''' becomes "02".
    ''' </summary>
    Private Sub BtnSEND_DAY_ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSEND_DAY_ADD.Click
        If IsDate(Trim(TxtSEND_YEAR.Text) & "-" & Trim(TxtSEND_MONTH.Text) & "-" & (Convert.ToInt32(TxtSEND_DAY.Text) + 1).ToString("00")) Then
            TxtSEND_DAY.Text = (Convert.ToInt32(TxtSEND_DAY.Text) + 1).ToString("00")
            ' The calendar refresh and the send-time update run only after the text box holds the
            ' new day, because both read the trimmed box values.
            Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))
            Call SET_SENDDATETIME()
        End If
    End Sub

    Private Sub BtnSEND_DAY_DEDUCT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSEND_DAY_DEDUCT.Click
        ' The same check applies downward, so day 01 builds day 00, which is not a date, and the
        ' click is ignored.
        If IsDate(Trim(TxtSEND_YEAR.Text) & "-" & Trim(TxtSEND_MONTH.Text) & "-" & (Convert.ToInt32(TxtSEND_DAY.Text) - 1).ToString("00")) Then
            TxtSEND_DAY.Text = (Convert.ToInt32(TxtSEND_DAY.Text) - 1).ToString("00")
            Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))
            Call SET_SENDDATETIME()
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' CDate needs the label to hold text it can parse as a date. Otherwise it throws here,
        ' because this handler has no error handling.
        Call RESERVEDATETIME_SELECT(CDate(lblSEND_DATETIME.Text))
    End Sub

    ''' <summary>
    ''' Each button uses three images: Dn while pressed, Mo on hover, and Up after release or when
    ''' the pointer leaves.
    ''' </summary>
    Private Sub BtnOK_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnOK.MouseDown
        BtnOK.BackgroundImage = My.Resources.ResVelneNor.Popup_select_Dn
    End Sub

    Private Sub BtnOK_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.MouseHover
        BtnOK.BackgroundImage = My.Resources.ResVelneNor.Popup_select_Mo
    End Sub

    Private Sub BtnOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.MouseLeave
        BtnOK.BackgroundImage = My.Resources.ResVelneNor.Popup_select_Up
    End Sub

    Private Sub BtnOK_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnOK.MouseUp
        BtnOK.BackgroundImage = My.Resources.ResVelneNor.Popup_select_Up
    End Sub

    Private Sub BtnESC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnESC.Click
        ' Cancel does not keep any picked date; it always passes the current moment instead.
        Call RESERVEDATETIME_SELECT(Now())
    End Sub

    Private Sub BtnESC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnESC.MouseDown
        BtnESC.BackgroundImage = My.Resources.ResVelneNor.Popup_cancel_Dn
    End Sub

    Private Sub BtnESC_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnESC.MouseHover
        BtnESC.BackgroundImage = My.Resources.ResVelneNor.Popup_cancel_Mo
    End Sub

    Private Sub BtnESC_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnESC.MouseLeave
        BtnESC.BackgroundImage = My.Resources.ResVelneNor.Popup_cancel_Up
    End Sub

    Private Sub BtnESC_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnESC.MouseUp
        BtnESC.BackgroundImage = My.Resources.ResVelneNor.Popup_cancel_Up
    End Sub

    Private Sub picMMS_IMAGE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMMS_IMAGE.Click
        Dim sFilePath As String = String.Empty
        Try
            ' An empty Tag means no image is attached yet, so the click opens a file picker. A
            ' non-empty Tag sends the click to the viewer.
            If Trim(picMMS_IMAGE.Tag.ToString()) = String.Empty Then
                If GET_IMAGEFILE(sFilePath) Then
                    ' The size is compared in bytes. A 150,000-byte file is rejected and the slot
                    ' returns to its placeholder, while a 100,000-byte file is accepted.
                    If GET_FILESIZE(sFilePath) > 100000 Then        'MMS로 발송가능한 이미지의 크기는 100kb를 초과할 수 없다.
                        MsgBox("MMS로 발송가능한 이미지의 크기는 100kb를 초과할 수 없습니다.", MsgBoxStyle.Exclamation, "팜메신저")
                        picMMS_IMAGE.Tag = ""
                        picMMS_IMAGE.Image = My.Resources.ResVelneNor.img_photo
                        btnMMS_IMAGE.Visible = False
                    Else
                        ' The path is stored once the picture has loaded: it routes the next click to the viewer.
                        picMMS_IMAGE.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(sFilePath)))
                        picMMS_IMAGE.Tag = sFilePath
                        btnMMS_IMAGE.Visible = True
                    End If
                Else
                    ' When no file comes back from the picker, the slot resets to the same empty
                    ' state as a rejected file.
                    picMMS_IMAGE.Tag = ""
                    picMMS_IMAGE.Image = My.Resources.ResVelneNor.img_photo
                    btnMMS_IMAGE.Visible = False
                End If
            Else
                Call IMAGE_VIEWER(Trim(picMMS_IMAGE.Tag.ToString()))
            End If

        Catch ex As Exception
            ' Any failure in loading or viewing is written to the log with a timestamp, and the
            ' user sees no message.
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " picMMS_IMAGE_Click 실행중 에러: [" & ex.Message & "]" & vbNewLine)
        End Try
    End Sub

    Private Sub btnMMS_IMAGE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMMS_IMAGE.Click
        ' Clearing the Tag, restoring the placeholder and hiding this button together return the
        ' slot to its empty state, so the next picture click opens the picker again.
        picMMS_IMAGE.Tag = ""
        picMMS_IMAGE.Image = My.Resources.ResVelneNor.img_photo
        btnMMS_IMAGE.Visible = False
    End Sub

    Private Sub btnMMS_IMAGE_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMMS_IMAGE.MouseDown
        btnMMS_IMAGE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_close_Dn
    End Sub

    Private Sub btnMMS_IMAGE_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMMS_IMAGE.MouseHover
        btnMMS_IMAGE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_close_Mo
    End Sub

    Private Sub btnMMS_IMAGE_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMMS_IMAGE.MouseLeave
        btnMMS_IMAGE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_close_up
    End Sub

    Private Sub btnMMS_IMAGE_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMMS_IMAGE.MouseUp
        btnMMS_IMAGE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_close_up
    End Sub

End Class
