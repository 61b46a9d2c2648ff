Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DotNetPrint

Partial Public Class frmTuoyunLocal
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtshTel As System.Windows.Forms.TextBox
    Friend WithEvents cboshUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents cboYFWay As System.Windows.Forms.ComboBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents cboZSFWay As System.Windows.Forms.ComboBox
    Friend WithEvents txtZSF As System.Windows.Forms.TextBox
    Friend WithEvents chkZS As System.Windows.Forms.CheckBox
    Friend WithEvents dgView As System.Windows.Forms.DataGridView

    Dim m_dtGuests As DataTable


    ''' <summary>
    ''' An empty grid does nothing. The waybill number is taken from the first column of the current
    ''' row.
    ''' </summary>
    Private Sub tlmModify_Click(ByVal sender As Object, ByVal e As EventArgs)
        If dgView.Rows.Count = 0 Then
            Return
        End If

        Dim iRow As Integer
        Dim strYDno As String
        iRow = dgView.CurrentCell.RowIndex
        strYDno = dgView.Rows(iRow).Cells(0).Value.ToString()
        YDFModify(strYDno, iRow)
    End Sub

    Private Sub tlmDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
        If dgView.Rows.Count = 0 Then
            Return
        End If
        Dim iRow As Integer
        Dim strYDno As String
        iRow = dgView.CurrentCell.RowIndex
        ' The number is read and the waybill deleted only after the user answers Yes.
        If MsgBox("确实要删除该运单吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
            strYDno = dgView.Rows(iRow).Cells(0).Value.ToString()
            YDDelete(strYDno, iRow)
        End If
    End Sub

    Private Sub tlmPrint_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub txtZSF_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        txtZSF.BackColor = Color.LightBlue
    End Sub

    Private Sub txtZSF_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        txtZSF.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Index 0 only strips the free marker from the note and leaves the freight input as it is.
    ''' Every other choice resets freight to 0.0, so an amount typed under the previous payment type
    ''' never carries over.
    ''' </summary>
    Private Sub cboYFWay_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If cboYFWay.SelectedIndex = -1 Then
            Return
        End If
        If cboYFWay.SelectedIndex = 0 Then
            txtNote.Text = txtNote.Text.Replace("免费", "")
            Return
        End If
        Select Case cboYFWay.SelectedValue.ToString.Trim
            Case "031"
                txtTFYF.ReadOnly = False
                txtTFYF.Text = "0.0"
                If txtNote.Text.Trim.Length > 0 Then
                    txtNote.Text = txtNote.Text.Replace("免费", "")
                End If
            Case "05"
                txtTFYF.ReadOnly = True
                txtTFYF.Text = "0.0"
                ' This replaces the whole note, so any text already in it is lost.
                txtNote.Text = "免费"
            Case Else
                txtTFYF.ReadOnly = True
                txtTFYF.Text = "0.0"
                If txtNote.Text.Trim.Length > 0 Then
                    txtNote.Text = txtNote.Text.Replace("免费", "")
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Both states reset the fee to 0.0. The combo must hold at least two items, or setting index 1
    ''' throws.
    ''' </summary>
    Private Sub chkZS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If chkZS.Checked Then
            txtZSF.Text = "0.0"
            txtZSF.ReadOnly = False
            cboZSFWay.Enabled = True
            cboZSFWay.SelectedIndex = 1
            txtZSF.TabStop = True
        Else
            txtZSF.Text = "0.0"
            txtZSF.ReadOnly = True
            txtZSF.TabStop = False
            cboZSFWay.SelectedIndex = 0
            cboZSFWay.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Index 0 counts as no customer, the same as -1, and clears the phone.
    ''' </summary>
    Private Sub cboshUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If cboshUnit.SelectedIndex = -1 Then txtshTel.Text = "" : Return
        If cboshUnit.SelectedIndex = 0 Then txtshTel.Text = "" : Return
        Try
            Dim strGNo As String = cboshUnit.SelectedValue.ToString.Trim
            Dim tDataView As New DataView(m_dtGuests)
            ' Single quotes are doubled so the value stays a valid RowFilter literal, e.g. A'1
            ' becomes 'A''1'.
            tDataView.RowFilter = "GuestNo='" & strGNo.Replace("'", "''") & "'"
            If tDataView.Count > 0 Then
                ' Only the first matching guest is used. A null telephone fails CStr and ends in
                ' the message box below.
                txtshTel.Text = CStr(tDataView.Item(0)("telephone"))
            Else
                txtshTel.Text = ""
            End If
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Enter sends a Tab keystroke, so focus moves to the next control in tab order.
    ''' </summary>
    Private Sub txtAttachID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            Return
        End If
    End Sub

    Private Sub cboDaozhan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            Return
        End If
    End Sub


End Class
