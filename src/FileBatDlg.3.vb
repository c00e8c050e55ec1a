' Declares four public events on the dialog form, so outside code can subscribe handlers of each
' event's delegate type.
Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form

    Public Event OneFileReadEnd As OneFileReadEndEventHandler
    Public Event OneReadEnd As OneReadEndEventHandler
    Public Event OneFileWriteEnd As OneFileWriteEndEventHandler
    Public Event OneWriteEnd As OneWriteEndEventHandler

End Class
