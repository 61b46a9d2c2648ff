''' <summary>
''' 客户列表: the branch's customers the caller loaded (mGDT).
''' </summary>
Public Class frmGuestView
    ''' <summary>
    ''' Filled by the caller before the form is shown, since Load binds the grid to it once and
    ''' never reloads it.
    ''' </summary>
    Public mGDT As DataTable

    Private Sub frmGuestView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each designed column binds to the mGDT column of the same name, so the designer's column
        ' names must match mGDT's column names.
        For Each mCol As DataGridViewColumn In dgView.Columns
            mCol.DataPropertyName = mCol.Name
        Next
        ' This is set before DataSource, so binding mGDT adds no extra columns for its other
        ' fields.
        dgView.AutoGenerateColumns = False
        dgView.DataSource = mGDT
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
