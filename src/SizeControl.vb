' Edits the quantity of one size row held in an MrsSub record. Setting Data fills the boxes and
' decides whether the row is editable. Leaving the quantity box checks a changed value against
' HKosu, then either keeps focus or writes the value to the record and raises KosuChanged. Data
' must be set before validation, which reads _data.
Imports System.ComponentModel

Public Class SizeControl
    Public Event KosuChanged(sender As Object, e As KosuChangedEventArgs)
    Private _data As MrsSub

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Public Property Nm As String
        Get
            Return txtNm.Text
        End Get
        Set(value As String)
            txtNm.Text = value
        End Set
    End Property

    Public Property Kosu As Decimal
        Get
            Return fncCheck_CDec(txtKosu.Text.Trim())
        End Get
        Set(value As Decimal)
            ' The "#,#" format shows 1234 as "1,234" and shows zero as an empty box.
            txtKosu.Text = value.ToString("#,#")
        End Set
    End Property

    Public Property HKosu As Decimal
        Get
            Return fncCheck_CDec(txtHKosu.Text.Trim())
        End Get
        Set(value As Decimal)
            txtHKosu.Text = value.ToString("#,#")
        End Set
    End Property

    Friend Property Data As MrsSub
        Get
            Return _data
        End Get
        Set(value As MrsSub)
            _data = value
            txtNm.Text = _data.strSIZE_NM
            Dim enableControl = True
            ' A row is disabled when its name is blank (gblnSizeNameType set) or, otherwise, when
            ' its size number is below 1; its quantities are then forced to zero before display.
            If gblnSizeNameType Then
                If String.IsNullOrWhiteSpace(_data.strSIZE_NM) Then
                    _data.decKOSU = Decimal.Zero
                    _data.decH_KOSU = Decimal.Zero
                    enableControl = False
                End If
            Else
                If _data.intSIZENO < 1 Then
                    _data.decKOSU = Decimal.Zero
                    _data.decH_KOSU = Decimal.Zero
                    enableControl = False
                End If
            End If
            ' TabStop doubles as the enabled flag that SizePatternControl reads to compute
            ' HasSize.
            Me.TabStop = enableControl
            txtKosu.ReadOnly = Not enableControl
            Me.Kosu = _data.decKOSU
            Me.HKosu = _data.decH_KOSU

            Dim disabledColor As Color
            txtNm.BackColor = If(enableControl, SystemColors.Window, disabledColor)
            txtHKosu.BackColor = If(enableControl, SystemColors.Window, disabledColor)
        End Set
    End Property

    Private Sub txtKosu_Validating(sender As Object, e As CancelEventArgs) Handles txtKosu.Validating
        ' Acts only when the typed value differs from the stored one, so tabbing through an
        ' unchanged box raises nothing.
        If Kosu <> _data.decKOSU Then
            ' With HKosu 10, entering 12 cancels and keeps focus, while entering 8 is stored and
            ' announced; an HKosu of zero allows any value.
            If HKosu > 0 AndAlso
               Kosu > HKosu AndAlso Not mblnChk_Cancel Then
                e.Cancel = True
                mblnFlgMrsNG = True
                MessageBox.Show("発注数以下の数量を入力してください。",
                                "確認", MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)
            Else
                _data.decKOSU = Kosu
                RaiseEvent KosuChanged(Me, New KosuChangedEventArgs(_data.decKOSU))
            End If
        End If
    End Sub

    Private Sub ctrl_Enter(sender As Object, e As EventArgs) Handles txtKosu.Enter
        ' Selecting all lets a typed value replace the current one.
        Dim t = TryCast(sender, TextBox)
        If t IsNot Nothing Then t.SelectAll()
    End Sub
End Class

Public Class KosuChangedEventArgs
    Inherits EventArgs
    Private _kosu As Decimal

    Public ReadOnly Property Kosu As Decimal
        Get
            Return _kosu
        End Get
    End Property

    Public Sub New(kosu As Decimal)
        _kosu = kosu
    End Sub
End Class
