' Stand-in for the host library J2OSK: a small on-screen numeric keypad.
Namespace J2OSK
    ''' <summary>
    ''' Keys 0-9, the decimal point and backspace, typed as key presses into the focused text box of
    ''' the form; the keys never take the focus.
    ''' </summary>
    Public Class ucNumericEntry
        Inherits UserControl

        Private Shared ReadOnly ControlWndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        Public Sub New()
            Dim oPanel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 3, .RowCount = 4}
            For i As Integer = 1 To 4
                oPanel.RowStyles.Add(New RowStyle(SizeType.Percent, 25))
                If i < 4 Then oPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.3))
            Next
            For Each cKey As Char In "789456123.0" & ChrW(Keys.Back)
                Dim oKey As New KeyButton With {.Text = If(cKey = ChrW(Keys.Back), "<-", cKey), .Dock = DockStyle.Fill}
                AddHandler oKey.Click, Sub() PressKey(cKey)
                oPanel.Controls.Add(oKey)
            Next
            Controls.Add(oPanel)
        End Sub

        ''' <summary>Hands the focused text box what a key press sends it: key down, the character, key up.</summary>
        Private Sub PressKey(cKey As Char)
            Dim oBox As TextBoxBase = TryCast(FindForm()?.ActiveControl, TextBoxBase)
            If oBox Is Nothing Then Return
            Dim iKey As Integer = If(cKey = "."c, Keys.OemPeriod, AscW(cKey))
            For Each oMessage As Message In {Message.Create(oBox.Handle, &H100, New IntPtr(iKey), IntPtr.Zero),
                                             Message.Create(oBox.Handle, &H102, New IntPtr(AscW(cKey)), IntPtr.Zero),
                                             Message.Create(oBox.Handle, &H101, New IntPtr(iKey), IntPtr.Zero)}
                ControlWndProc.Invoke(oBox, {oMessage})
            Next
        End Sub

        Private Class KeyButton
            Inherits Button

            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
            End Sub
        End Class
    End Class
End Namespace
