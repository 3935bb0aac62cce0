''' <summary>
''' Writes option changes into My.Settings and saves each one at once, reaching the main form
''' through the Mainform field. Port, interface, receive timeout and CSV location changes hide the
''' dialog, ask for a restart and then close the main form, so those values are applied on the next
''' start. Check boxes and the write interval are saved in place with no restart. The ECM check
''' boxes instead change entries 0 to 4 of Mainform.Ecms and have the main form save them.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Must be set before the dialog is used, because most Save buttons, the ECM boxes and the
    ''' debug box call into it.
    ''' </summary>
    Public Mainform As Form1

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Hides rather than closes, so the same form instance remains available for later showing.
        Me.Hide()

    End Sub

    Private Sub btnSavePort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePort.Click

        ' A port that is not a number is not saved, and the dialog stays open.
        If Not IsNumeric(txtUdpPort.Text) Then
            Beep()
            Return
        End If

        ' CInt rounds fractional input, so "8000.6" passes IsNumeric and is stored as 8001.
        My.Settings.UdpPort = CInt(txtUdpPort.Text)
        My.Settings.Save()

        Me.Hide()
        ' MsgBox is modal, so the main form closes only after the user dismisses the message.
        MsgBox("Restart tenEcmCsvLogger", MsgBoxStyle.OkOnly, "UDP Port Changed")

        Mainform.Close()

    End Sub

    Private Sub btnSaveInterfaces_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInterfaces.Click

        ' Stores the text of the selected list entry, not its index.
        My.Settings.NetworkInterface = CStr(cboNetworkInterfaces.Items(cboNetworkInterfaces.SelectedIndex))
        My.Settings.Save()

        Me.Hide()
        MsgBox("Restart tenEcmCsvLogger", MsgBoxStyle.OkOnly, "Interface Changed")

        Mainform.Close()

    End Sub

    Private Sub btnSaveReceiveTimeout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveReceiveTimeout.Click

        ' Values below 15, or that are not a number, are not saved. The box is reset to 15, the
        ' error is logged, and the dialog stays open.
        If IsNumeric(txtReceiveTimeout.Text) AndAlso CInt(txtReceiveTimeout.Text) >= 15 Then
            My.Settings.ReceiveTimeout = CInt(txtReceiveTimeout.Text)
            My.Settings.Save()

            Me.Hide()
            MsgBox("Restart tenEcmCsvLogger", MsgBoxStyle.OkOnly, "Timeout Changed")

            Mainform.Close()

        Else
            txtReceiveTimeout.Text = "15"
            Mainform.tenLog("Options Error.  Receive timeout must be at least 15")
            Beep()

        End If

    End Sub

    Private Sub chkOverwriteCsv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverwriteCsv.CheckedChanged

        My.Settings.OverwriteCsv = chkOverwriteCsv.Checked
        My.Settings.Save()

    End Sub

    Private Sub btnSaveLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveLocation.Click

        ' Ensures a non-empty folder ends in a backslash, so "C:\logs" is saved as "C:\logs\". An
        ' empty box is saved empty.
        txtFolder.Text = txtFolder.Text.Trim()

        If txtFolder.Text.Length > 0 Then

            If txtFolder.Text.Substring(txtFolder.Text.Length - 1, 1) <> "\" Then

                txtFolder.Text = txtFolder.Text & "\"

            End If

        End If

        My.Settings.CsvFolder = txtFolder.Text
        ' The file name is saved exactly as typed, without trimming.
        My.Settings.CsvFilename = txtFilename.Text
        My.Settings.Save()

        Me.Hide()
        MsgBox("Restart tenEcmCsvLogger", MsgBoxStyle.OkOnly, "CSV File Location Changed")

        Mainform.Close()

    End Sub

    Private Sub chkCombinedCsv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCombinedCsv.CheckedChanged

        My.Settings.CombinedCsv = chkCombinedCsv.Checked
        ' The interval panel is visible only while combined CSV output is on.
        pnlCsvInterval.Visible = chkCombinedCsv.Checked
        My.Settings.Save()

    End Sub

    Private Sub chkEcm1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEcm1.CheckedChanged

        ' Box n maps to Ecms(n - 1). Each change is saved through the main form straight away,
        ' with no restart prompt.
        Mainform.Ecms(0).Enabled = chkEcm1.Checked
        Mainform.SaveEcmSettings()

    End Sub

    Private Sub chkEcm2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEcm2.CheckedChanged

        Mainform.Ecms(1).Enabled = chkEcm2.Checked
        Mainform.SaveEcmSettings()

    End Sub

    Private Sub chkEcm3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEcm3.CheckedChanged

        Mainform.Ecms(2).Enabled = chkEcm3.Checked
        Mainform.SaveEcmSettings()

    End Sub

    Private Sub chkEcm4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEcm4.CheckedChanged

        Mainform.Ecms(3).Enabled = chkEcm4.Checked
        Mainform.SaveEcmSettings()

    End Sub

    Private Sub chkEcm5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEcm5.CheckedChanged

        Mainform.Ecms(4).Enabled = chkEcm5.Checked
        Mainform.SaveEcmSettings()

    End Sub

    Private Sub btnSaveInterval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInterval.Click

        ' Unlike the other Save buttons, this keeps the dialog open and asks for no restart.
        ' An interval that is not a number is not saved.
        If Not IsNumeric(txtWriteInterval.Text) Then
            Beep()
            Return
        End If
        ' As with the port, fractional text is rounded by CInt before it is stored.
        My.Settings.CsvWriteInterval = CInt(txtWriteInterval.Text)
        My.Settings.Save()

    End Sub

    Private Sub chkDebug_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDebug.CheckedChanged

        My.Settings.DebugOn = chkDebug.Checked
        My.Settings.Save()

        ' The log path is reported only when debugging is switched on, not when it is switched
        ' off.
        If My.Settings.DebugOn = True Then Mainform.tenLog("Writing Debug Log to: " & Mainform.DebugFn)

    End Sub

End Class
