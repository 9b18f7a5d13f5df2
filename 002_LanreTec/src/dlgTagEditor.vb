''' <summary>
''' Moves a set of tag field values between three places: the saved preset settings, the current
''' application state's PendingData, and a second set of boxes that can be copied into the editable
''' preset boxes. Presets fill the editable boxes when the form opens and on request, and
''' SavePresets writes them back. Writing data copies each box into PendingData, saves the settings,
''' and only then sets DataChanged. Outer diameter is shown in the boxes as the stored value divided
''' by 1000 and is multiplied by 1000 on the way out.
''' </summary>
Public Class dlgTagEditor
    Private Sub dlgTagEditor_FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadPresets()
    End Sub

    Private Sub TodayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TodayButton.Click
        ' Builds an eight-digit year-month-day string with zero padding, so a day-5 date in month
        ' 3 gives the four-digit year followed by "0305".
        PrePullDateBox.Text = Format(Today.Year, "0000") + Format(Today.Month, "00") + Format(Today.Day, "00")
    End Sub

    Private Sub WriteDataButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteDataButton.Click
        Try
            ' Fields are assigned in order, so a failing conversion leaves the fields before it
            ' already changed in PendingData while the later ones keep their old values.
            ApplicationHost.GetCurrent().GetState().PendingData.PullDate = PrePullDateBox.Text
            ApplicationHost.GetCurrent().GetState().PendingData.InnerDiam = PreInnerDiamBox.Text
            ' OuterDiam is kept as the box value times 1000, so "1.6" is queued as 1600. The
            ' string-to-number conversion throws on non-numeric text, and the Catch below then
            ' skips every field after this one and the write.
            ApplicationHost.GetCurrent().GetState().PendingData.OuterDiam = PreOuterDiamBox.Text * 1000
            ApplicationHost.GetCurrent().GetState().PendingData.Length = PreLengthBox.Text
            ApplicationHost.GetCurrent().GetState().PendingData.BeadType = PreBeadTypeBox.Text
            ApplicationHost.GetCurrent().GetState().PendingData.BeadSize = PreBeadSizeBox.Text
            ApplicationHost.GetCurrent().GetState().PendingData.OperatorID = PreOperatorIdBox.Text
            ApplicationHost.GetCurrent().GetState().PendingData.UserLbl = PreUserLabelBox.Text
            ApplicationHost.GetCurrent().GetState().PendingData.UserID = PreUserIdBox.Text

            ' A failure while saving also jumps to the Catch, so DataChanged is not set.
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ' Reached only when every assignment and the save succeeded, because the Catch exits
        ' first.
        ApplicationHost.GetCurrent().GetState().DataChanged = True

    End Sub

    Private Sub CopyDataButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyDataButton.Click
        ' The empty Catch discards any exception, leaving the boxes copied before it as they are,
        ' with no message shown.
        Try
            PrePullDateBox.Text = PullDateBox.Text
            PreInnerDiamBox.Text = InnerDiamBox.Text
            PreOuterDiamBox.Text = OuterDiamBox.Text
            PreLengthBox.Text = (LengthBox.Text)
            PreBeadTypeBox.Text = BeadTypeBox.Text
            PreBeadSizeBox.Text = BeadSizeBox.Text
            PreOperatorIdBox.Text = OperatorIdBox.Text
            PreUserLabelBox.Text = UserLabelBox.Text
            PreUserIdBox.Text = UserIdBox.Text

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ClearUseDataButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearUseDataButton.Click
        ' Resets the three use counters and sets SyncPending rather than DataChanged; nothing is
        ' saved here and no conversion can fail.
        ApplicationHost.GetCurrent().GetState().PendingData.UseCycles = 0
        ApplicationHost.GetCurrent().GetState().PendingData.UseMinutes = 0
        ApplicationHost.GetCurrent().GetState().PendingData.UseCount = 0
        ApplicationHost.GetCurrent().GetState().SyncPending = True
    End Sub

    Private Sub LoadPresetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadPresetButton.Click
        LoadPresets()
    End Sub

    Private Sub SavePresetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePresetButton.Click
        SavePresets()
    End Sub

    ''' <summary>
    ''' Overwrites every editable box with the stored presets, discarding any unsaved edits in those
    ''' boxes.
    ''' </summary>
    Private Sub LoadPresets()
        PrePullDateBox.Text = SettingsAccess.GetSettings().PrePullDate
        PreInnerDiamBox.Text = SettingsAccess.GetSettings().PreInnerDiam
        ' Dividing by 1000.0 reverses the multiplication done on write and save, so a stored 1600
        ' is displayed as 1.6.
        PreOuterDiamBox.Text = SettingsAccess.GetSettings().PreOuterDiam / 1000.0
        PreLengthBox.Text = SettingsAccess.GetSettings().PreLength
        PreBeadTypeBox.Text = SettingsAccess.GetSettings().PreBeadType
        PreBeadSizeBox.Text = SettingsAccess.GetSettings().PreBeadSize
        PreOperatorIdBox.Text = SettingsAccess.GetSettings().PreOperatorID
        PreUserLabelBox.Text = SettingsAccess.GetSettings().PreUserLbl
        PreUserIdBox.Text = SettingsAccess.GetSettings().PreUserID
    End Sub

    ''' <summary>
    ''' If a field fails to convert, Save is not reached and the user is told why.
    ''' </summary>
    Private Sub SavePresets()

        Try
            ' A conversion failure on outer diameter leaves the pull date and inner diameter
            ' already changed on the settings object, though Save is not called.
            SettingsAccess.GetSettings().PrePullDate = PrePullDateBox.Text
            SettingsAccess.GetSettings().PreInnerDiam = PreInnerDiamBox.Text
            SettingsAccess.GetSettings().PreOuterDiam = PreOuterDiamBox.Text * 1000
            SettingsAccess.GetSettings().PreLength = PreLengthBox.Text
            SettingsAccess.GetSettings().PreBeadType = PreBeadTypeBox.Text
            SettingsAccess.GetSettings().PreBeadSize = PreBeadSizeBox.Text
            SettingsAccess.GetSettings().PreOperatorID = PreOperatorIdBox.Text
            SettingsAccess.GetSettings().PreUserLbl = PreUserLabelBox.Text
            SettingsAccess.GetSettings().PreUserID = PreUserIdBox.Text
            SettingsAccess.GetSettings().Save()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
End Class
