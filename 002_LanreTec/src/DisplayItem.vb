Friend NotInheritable Class DisplayItem
  'This class contains the definitions of
  'a single parameter.

  Public Text As String    'the description of the parameter
  Public Control As System.Windows.Forms.Control      'pointer to the textbox that holds
  'the value of the parameter
  Public Color As System.Drawing.Color     'The default back color of the parameter's textbox.
  Public Enabled As Boolean   'True if parameter can be edited, 
  'false if it is read-only.
  Public Visible As Boolean

  ''' <summary>
  ''' Visible is not set here and so starts False; AllowEdits becomes Enabled.
  ''' </summary>
  Public Sub New(ctxt As String, Ctrl As System.Windows.Forms.Control, CColor As System.Drawing.Color, AllowEdits As Boolean)
    Text = ctxt : Control = Ctrl : Color = CColor : Enabled = AllowEdits

  End Sub

End Class
