' Under Mono a tool window without a control box is sized while its title is still empty, as the
' designer sets Text last, so with a thin border and no caption bar; once shown it draws the
' caption bar and the full border inside that size, and the bottom of its client area is lost. The
' dialogs of that kind call KeepClientSize in Load to take back the client size that the designer
' gave them. Windows sizes them right and is left alone.
Friend Module ToolWindows
    Public Sub KeepClientSize(ByVal dialog As Form)
        If Type.GetType("Mono.Runtime") Is Nothing Then Return
        ' A form never shown, styled as the designer does it up to the title, has the frame that
        ' the dialog was sized with.
        Using unshown As New Form With {.ClientSize = dialog.ClientSize, .ControlBox = dialog.ControlBox, .FormBorderStyle = dialog.FormBorderStyle}
            dialog.ClientSize = dialog.Size - (unshown.Size - unshown.ClientSize)
        End Using
    End Sub
End Module
