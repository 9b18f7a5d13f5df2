''' <summary>
''' Shows the register set as an editable grid and turns each cell edit into a queued command.
''' LoadParameters reads every register through the shared state's Log while the monitor is paused,
''' then rebuilds the rows. It runs on load, from the read menu item, and once after a reset.
''' CellBeginEdit saves the old value; CellValueChanged then enqueues a message on the shared
''' CommandQueue or restores that value. The reset and save items only raise flags on the shared
''' state.
''' </summary>
Friend NotInheritable Class ParameterForm

  Private _oldValue As Object

  Public Sub New()
    InitializeComponent()
  End Sub

  Private Sub LoadParameters()
    'Reads the parameters from the regulator into the grid
    Dim row(2) As Object
    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    ' The monitor is stopped for the read and restarted in Finally, so it runs again even when
    ' ReadAll throws. The exception then leaves this method before the grid is cleared, so the old
    ' rows stay.
    ApplicationHost.GetCurrent().GetState().GetMonitor().Stop()
    Try
      ApplicationHost.GetCurrent().GetState().Log.ReadAll()
    Finally
      ApplicationHost.GetCurrent().GetState().GetMonitor().Start()
      System.Windows.Forms.Cursor.Current = Cursors.Default
    End Try
    ParmList.Rows.Clear()
    ' Mono raises CellValueChanged for the cells of added rows, which are no edits.
    RemoveHandler ParmList.CellValueChanged, AddressOf ParmList_CellValueChanged
    Dim rowIndex As Integer
    ' The bound is inclusive, so with 155 registers this walks 0 to 154. Registers whose type code
    ' is 0 get no row.
    For i As Integer = 0 To ApplicationHost.GetCurrent().GetState().Log.Table.GetLastIndex()
      If ApplicationHost.GetCurrent().GetState().Log.Table.TypeCodes(i) <> 0 Then
        row(0) = i
        row(1) = ApplicationHost.GetCurrent().GetState().Log.Table.Names(i)
        row(2) = CDbl(ApplicationHost.GetCurrent().GetState().Log.Table.GetValue(i))
        rowIndex = ParmList.Rows.Add(row)
        If ApplicationHost.GetCurrent().GetState().Log.Table.Accesses(i) = RegisterMap.RegisterAccess.ReadOnly Then
          ParmList.Rows(rowIndex).ReadOnly = True
        Else
          ParmList.Rows(rowIndex).ReadOnly = False
          ' Editable rows get a tint on the same cell that CellBeginEdit and CellValueChanged
          ' read.
          ParmList.Rows(rowIndex).Cells(StringResolver.ResolveString(1738890764)).Style.BackColor = Color.AliceBlue
        End If
      End If
    Next i
    AddHandler ParmList.CellValueChanged, AddressOf ParmList_CellValueChanged
    System.Windows.Forms.Cursor.Current = Cursors.Default
  End Sub

  Private Sub ParameterForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadParameters()
  End Sub

  Private Sub ResetRegulatorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetRegulatorToolStripMenuItem.Click
    '
    'Reset the regulator
    '
    ApplicationHost.GetCurrent().GetState().ResetPending = True
    ' Timer1 then reloads the grid once, after its interval. Tick disables the timer first, so
    ' each reset gives one reload.
    Timer1.Enabled = True
  End Sub

  Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    Timer1.Enabled = False
    LoadParameters()
  End Sub

  Private Sub ReadParametersFromRegulatorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadParametersFromRegulatorToolStripMenuItem.Click
    '
    'Reads the parameters from the regulator
    '
    LoadParameters()
  End Sub

  Private Sub SaveParametersToRegulatorMemoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveParametersToRegulatorMemoryToolStripMenuItem.Click
    '
    'Stuff the parameter changes into the regulator's memory
    '
    ApplicationHost.GetCurrent().GetState().ClearPending = True
  End Sub

  Private Sub ParmList_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles ParmList.CellBeginEdit
    ' Saved so that a failed conversion in CellValueChanged can put back the value the cell held
    ' before this edit.
    _oldValue = ParmList.Rows(e.RowIndex).Cells(StringResolver.ResolveString(1738890764)).Value
  End Sub

  Private Sub ParmList_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ParmList.CellValueChanged
    If e.RowIndex <> -1 Then
      ' Mono raises the event again, before storing, for the value set below.
      RemoveHandler ParmList.CellValueChanged, AddressOf ParmList_CellValueChanged
      Try
        Dim message As Global.LanreTec.LanreTec.QueuedMessage
        message.Code = CInt(ParmList.Rows(e.RowIndex).Cells(StringResolver.ResolveString(1738891237)).Value)
        ' Str writes a period as the decimal point and a leading space for a non-negative number,
        ' and Val reads that back. For example, 2.5 goes into the message as " 2.5" and back into
        ' the cell as 2.5.
        message.Text = Str(CDbl(ParmList.Rows(e.RowIndex).Cells(StringResolver.ResolveString(1738890764)).Value))
        ParmList.Rows(e.RowIndex).Cells(StringResolver.ResolveString(1738890764)).Value = CStr(Val(message.Text))
        ApplicationHost.GetCurrent().GetState().CommandQueue.Enqueue(message)
      Catch ex As Exception
        ' A cell value that CDbl cannot convert throws before Enqueue. The user sees the message,
        ' the cell gets its old value back, and nothing is queued.
        MessageBox.Show(ex.Message, StringResolver.ResolveString(1738890685), MessageBoxButtons.OK)
        ParmList.Rows(e.RowIndex).Cells(StringResolver.ResolveString(1738890764)).Value = _oldValue
      End Try
      AddHandler ParmList.CellValueChanged, AddressOf ParmList_CellValueChanged
    End If
  End Sub

  Private Sub ExitWithoutSavingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitWithoutSavingToolStripMenuItem.Click
    '
    'Close without making any changes to the
    'Regulator parameters
    '
    Close()
  End Sub

End Class
