''' -----------------------------------------------------------------------------
''' <summary>
'''   Represents this application's Options.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class Options

#Region " Class and Instance Variables / Event Handlers "

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  '''   Processes Background Music CheckBox CheckChanged events.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Private Sub CheckBoxBackgroundMusic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxBackgroundMusic.CheckedChanged
    '-------------------------
    ' Enable/disable music
    ' related radio buttons.
    '-------------------------
    If CheckBoxBackgroundMusic.Checked Then
      ' Both radio buttons are enabled together, so the user can again pick exactly one music
      ' mode. Their exclusivity comes from sharing the form as their container.
      RadioButtonMusicAlwaysOn.Enabled = True
      RadioButtonMusicOnTestStart.Enabled = True
    Else
      ' Disabling does not clear Checked, so the chosen music mode is kept and comes back when
      ' music is turned on again. This handler runs only when Checked actually changes, so setting
      ' the box to its current value leaves these states alone.
      RadioButtonMusicAlwaysOn.Enabled = False
      RadioButtonMusicOnTestStart.Enabled = False
    End If
  End Sub

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  '''   Processes GotFocus events for TextBoxCorrectAnswerDelay,
  '''   TextBoxIncorrectAnswerDelay and TextBoxCountDownTime.
  ''' </summary>
  ''' <remarks>
  '''   Selects the text contained in a text box's text field.  This ensures
  '''   the user is not left with a partially selected text field that
  '''   could result in an unpleasant number and/or invalid number of characters
  '''   when the user starts typing.
  ''' </remarks>
  ''' -----------------------------------------------------------------------------
  Private Sub SelectAllTextOnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxCorrectAnswerDelay.GotFocus, TextBoxIncorrectAnswerDelay.GotFocus, TextBoxCountDownTime.GotFocus
    '--------------------------------------------------
    ' Select the text when the text field gets focus.
    '--------------------------------------------------
    CType(sender, MaskedTextBox).SelectAll()
  End Sub

#End Region

End Class
