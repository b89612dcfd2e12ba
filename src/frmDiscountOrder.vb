' Collects a discount or surcharge for one order and hands it back through shared fields. The
' caller sets orderTotal before showing the form. Load clears the other fields and selects minus,
' so each showing starts as a zero discount. A preset percent button or Apply records the choice
' and closes at once, while Cancel or Escape close with nothing recorded. After closing, the
' caller reads theAmount, which combines the shared fields.
Imports ADODB
Imports System.Data.OleDb
Imports Sys = System.Globalization

Public Class frmDiscountOrder
    Dim mainFunctions As New calvaDex.Common.mainFunctions

    ''' <summary>
    ''' Set by the caller before the form loads; Load never resets it, and uses it only for the
    ''' title label, while theAmount uses it in the percent calculation.
    ''' </summary>
    Public Shared orderTotal As Double
    ''' <summary>
    ''' 0 lowers the total and 1 raises it; outside Load, only the minus and plus handlers set it.
    ''' </summary>
    Public Shared btnMinusPlus As Integer
    ''' <summary>
    ''' Zero means no preset percent was chosen, so theAmount falls back to amountEntered.
    ''' </summary>
    Public Shared btnDiscount As Integer
    Public Shared amountEntered As Double
    ''' <summary>
    ''' The dollar amount chosen: the preset percent of orderTotal, else the typed amount; negative
    ''' when the total is to be raised.
    ''' </summary>
    Public Shared ReadOnly Property theAmount As Double
        Get
            ' A preset percent takes priority over a typed amount: with orderTotal 80 and the 25
            ' button, the amount is 80 * 25 / 100 = 20, or -20 once plus is selected.
            Dim amount As Double = If(btnDiscount > 0, orderTotal * btnDiscount / 100, amountEntered)
            Return If(btnMinusPlus = 1, -amount, amount)
        End Get
    End Property

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character 27 is Escape; closing here leaves btnDiscount and amountEntered at the zeros
        ' set in Load.
        If Asc(e.KeyChar) = 27 Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmDiscountOrder_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The results are kept in Shared fields, so the caller can still read them after the form
        ' is disposed.
        Me.Dispose()
    End Sub

    Private Sub frmDiscountOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        btnMinusPlus = 0
        btnDiscount = 0
        amountEntered = 0.0

        ' Calling the minus handler makes minus the default and colours the buttons to match.
        btnMinus_Click(sender, e)
        lblOrder.Text = "Discount Order: (total: " & String.Format("{0:C}", orderTotal) & ")"
    End Sub

    Private Sub t_discount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_discount.GotFocus
        t_discount.BackColor = Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
        t_discount.SelectAll()
    End Sub

    Private Sub t_discount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_discount.LostFocus
        t_discount.BackColor = Color.FromArgb(CType(CType(135,Byte),Integer), CType(CType(135,Byte),Integer), CType(CType(135,Byte),Integer))
    End Sub

    Private Sub t_discount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_discount.KeyPress
        ' Each keystroke in the amount box is passed, together with its event args, to the common
        ' check routine.
        mainFunctions.checkIfNumberIsDouble(sender, e)
    End Sub

    Private Sub btnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus.Click
        btnMinus.Text = "- (selected)"
        btnPlus.Text = "+"

        btnMinus.BackColor = Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))
        btnPlus.BackColor = Color.Gray

        btnMinusPlus = 0
    End Sub

    Private Sub btnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus.Click
        btnMinus.Text = "-"
        btnPlus.Text = "+ (selected)"

        btnMinus.BackColor = Color.Gray
        btnPlus.BackColor = Color.FromArgb(CType(CType(51,Byte),Integer), CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer))

        btnMinusPlus = 1
    End Sub

    Private Sub btn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_1.Click
        ' Each preset button stores its own percent and closes straight away, without reading the
        ' typed amount.
        btnDiscount = 1
        Me.Close()
    End Sub

    Private Sub btn_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2.Click
        btnDiscount = 2
        Me.Close()
    End Sub

    Private Sub btn_50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_50.Click
        btnDiscount = 50
        Me.Close()
    End Sub

    Private Sub btn_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_25.Click
        btnDiscount = 25
        Me.Close()
    End Sub

    Private Sub btn_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_20.Click
        btnDiscount = 20
        Me.Close()
    End Sub

    Private Sub btn_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5.Click
        btnDiscount = 5
        Me.Close()
    End Sub

    Private Sub btn_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_10.Click
        btnDiscount = 10
        Me.Close()
    End Sub

    Private Sub btn_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_15.Click
        btnDiscount = 15
        Me.Close()
    End Sub

    Private Sub btn_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3.Click
        btnDiscount = 3
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            ' CDbl throws on empty or non-numeric text, and the catch turns that into zero, so
            ' Apply then yields a zero amount.
            amountEntered = CDbl(t_discount.Text)
        Catch ex As Exception
            amountEntered = 0.0
        End Try
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing without setting anything leaves theAmount at zero.
        Me.Close()
    End Sub
End Class
