' Stand-in for the host library J2: its base form and its controls. Sign-in belongs to the host,
' so a form's security and user levels are only held here.
Imports System.ComponentModel

Namespace J2
    Public Class User
        <Flags>
        Public Enum UserLevelFlag
            None = 0
        End Enum
    End Class

    Public Class myBaseForm
        Inherits Form

        Public Enum enumFormSecurityLevel
            None = 0
        End Enum

        Public Property SecurityLevel As enumFormSecurityLevel
        Public Property UserLevel As User.UserLevelFlag
    End Class

    Public Class myLabel
        Inherits Label
    End Class

    Public Class myCommonButton
        Inherits Button

        Public Enum enumCommonButtons
            bDone
            bCancel
        End Enum

        Private _CommonButtonText As enumCommonButtons
        ''' <summary>Sets the caption: bDone gives Done, bCancel gives Cancel.</summary>
        Public Property CommonButtonText As enumCommonButtons
            Get
                Return _CommonButtonText
            End Get
            Set(value As enumCommonButtons)
                _CommonButtonText = value
                Text = value.ToString.Substring(1)
            End Set
        End Property
    End Class

    Public Class myTextType
        Public Property Type As String = ""
        Public Property Accuracy As Integer
        Public Property Length As Integer
        Public Property RegExOnLine As String = ""
    End Class

    Public Class myTextBox
        Inherits TextBox

        Public ReadOnly Property TextType As New myTextType

        ''' <summary>Refuses a keystroke that would make the text longer than Length or not match RegExOnLine.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) Then
                Dim sNewText As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                e.Handled = (TextType.Length > 0 AndAlso sNewText.Length > TextType.Length) OrElse
                    (TextType.RegExOnLine <> "" AndAlso Not Regex.IsMatch(sNewText, TextType.RegExOnLine))
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    Public Class myTextBoxDA
        Inherits myTextBox

        Public Property FormatFunction As ConvertEventHandler
        Public Property ParseFunction As ConvertEventHandler

        Public Property Freeze As Boolean
            Get
                Return [ReadOnly]
            End Get
            Set(value As Boolean)
                [ReadOnly] = value
            End Set
        End Property

        Private _DecimalAccuracyCode As Integer
        ''' <summary>The decimals that a number bound to Text shows; setting it shows the bound values again.</summary>
        Public Property DecimalAccuracyCode As Integer
            Get
                Return _DecimalAccuracyCode
            End Get
            Set(value As Integer)
                _DecimalAccuracyCode = value
                For Each oBinding As Binding In DataBindings
                    oBinding.ReadValue()
                Next
            End Set
        End Property

        Public Sub New()
            AddHandler DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
        End Sub

        Private Sub DataBindings_CollectionChanged(sender As Object, e As CollectionChangeEventArgs)
            If e.Action <> CollectionChangeAction.Add Then Return
            Dim oBinding As Binding = e.Element
            AddHandler oBinding.Format, If(FormatFunction, New ConvertEventHandler(AddressOf FormatDecimals))
            If ParseFunction IsNot Nothing Then AddHandler oBinding.Parse, ParseFunction
        End Sub

        Private Sub FormatDecimals(sender As Object, e As ConvertEventArgs)
            If IsNumeric(e.Value) Then e.Value = CDec(e.Value).ToString("F" & DecimalAccuracyCode)
        End Sub
    End Class
End Namespace
