''' <summary>
''' A read-only text on the program's commands. The OK button, Enter or Esc closes it.
''' </summary>
Public Class FrmHelp

End Class
