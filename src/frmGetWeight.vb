' Runs a weighing dialog that turns a typed weight and a unit price into a line total and mirrors
' it on an optional customer display plugin. Text typed into txtWeight is parsed into DWeight, and
' setting DWeight or DUnitPrice recomputes DTotValue. Setting DTotValue raises both change events,
' which feed the bound txtTotValue and push the form to the plugin. oTransaction and oCDPlugin
' must be assigned before the form loads, because Load reads the transaction's decimal accuracy
' codes.
Imports System.ComponentModel
Imports IBS_DAL
Imports IBSPI
Imports J2

Public Class frmGetWeight
    Implements iCDWeightDisplay, INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Property oTransaction As IBS_DAL.Transaction2 = Nothing

#Region "ItemDescription"
    Public Property ItemDesc As String Implements iCDWeightDisplay.ItemDesc
        Get
            Return txtItemDescription.Text
        End Get
        Set(value As String)
            txtItemDescription.Text = value
            ' Recheck visibility, since a non-empty description alone is enough to show the price
            ' and total fields.
            SetTextVisibility()
        End Set
    End Property

    Private Sub SetTextVisibility()
        ' Both the price and the total fields are hidden only when the price is 0 and the
        ' description is empty; either one being set shows them.
        Dim bShow As Boolean = Me.DUnitPrice <> 0 Or Me.ItemDesc <> ""
        txtItemDescription.Visible = bShow
        lblKgAt.Visible = bShow
        txtUnitPrice.Visible = bShow
        lblEqual.Visible = bShow
        txtTotValue.Visible = bShow
    End Sub
#End Region

#Region "CD"
    Public Property oCDPlugin As iCustomerDisplay = Nothing

    Public ReadOnly Property UnitPrice As String Implements iCDWeightDisplay.UnitPrice

        Get
            Return txtUnitPrice.Text
        End Get
    End Property

#End Region

#Region "<Weight>"
    Public ReadOnly Property Weight As String
        Get
            Return txtWeight.Text
        End Get
    End Property

    Public ReadOnly Property TotValue As String
        Get
            Return txtTotValue.Text
        End Get
    End Property

#Region "<DWeight>"
    Private _DWeight As Double = 0
    Public Property DWeight As Double
        Get
            Return _DWeight
        End Get
        Set(value As Double)
            _DWeight = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DWeight"))
            Me.CalculateTotValue()
        End Set
    End Property
#End Region

#Region "<DUnitPrice>"
    Private _DUnitPrice As Decimal = 0
    Public Property DUnitPrice As Decimal
        Get
            Return _DUnitPrice
        End Get
        Set(value As Decimal)
            _DUnitPrice = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DUnitPrice"))
            ' Visibility is updated before the total, so the fields are shown as soon as a nonzero
            ' price arrives.
            Me.SetTextVisibility()
            Me.CalculateTotValue()
        End Set
    End Property
#End Region

#Region "<DTotValue>"
    Private _DTotValue As Decimal
    ' Mono's Binding refreshes txtTotValue from this event, not from PropertyChanged.
    Public Event DTotValueChanged As EventHandler
    Public Property DTotValue As Decimal
        Get
            Return _DTotValue
        End Get
        Set(value As Decimal)
            _DTotValue = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DTotValue"))
            RaiseEvent DTotValueChanged(Me, EventArgs.Empty)
            If oCDPlugin IsNot Nothing Then
                ' The form passes itself so the plugin can read ItemDesc and UnitPrice through
                ' iCDWeightDisplay.
                Me.oCDPlugin.DisplayPOSEvent(enumCDMessageType.GetWeight, Me)
            End If
        End Set
    End Property

    Private Sub CalculateTotValue()
        ' Example: a weight of 1.5 at a price of 2.00 gives 3.0, which flows to DTotValue's setter
        ' and its notifications.
        Me.DTotValue = Me.DWeight * Me.DUnitPrice
    End Sub
#End Region

#End Region

    Private Sub frmGetWeight_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txtWeight.DataBindings.Clear()

        txtUnitPrice.DataBindings.Clear()
        Me.txtUnitPrice.DataBindings.Add("Text", Me, "DUnitPrice", False)
        ' Throws if oTransaction is still Nothing when the form loads.
        Me.txtUnitPrice.DecimalAccuracyCode = Me.oTransaction.DAUnitPrice.DACode

        txtTotValue.DataBindings.Clear()
        Me.txtTotValue.DataBindings.Add("Text", Me, "DTotValue", False)
        Me.txtTotValue.DecimalAccuracyCode = Me.oTransaction.DALineTotals.DACode

        Me.SetTextVisibility()

        ' Sends the initial state to the display once the bindings are in place.
        If oCDPlugin IsNot Nothing Then
            Me.oCDPlugin.DisplayPOSEvent(enumCDMessageType.GetWeight, Me)
        End If
    End Sub

    Private Sub frmGetWeight_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        If oCDPlugin IsNot Nothing Then
            ' Switches the display back to item-description mode when the dialog closes.
            Me.oCDPlugin.DisplayPOSEvent(enumCDMessageType.SetToItemDesc, Nothing)
        End If
    End Sub

    Private Sub txtWeight_TextChanged(sender As Object, e As EventArgs) Handles txtWeight.TextChanged

        Dim dblWeight As Double = 0
        ' Unparsable or empty text leaves DWeight and the total at their last values.
        If Double.TryParse(Me.txtWeight.Text, dblWeight) Then
            Me.DWeight = dblWeight
        End If


    End Sub
End Class
