Imports LibSpacejockWin.Globals

''' <summary>
''' Lists the category names Categories(1) to Categories(cMaxLayers), each editable. Save writes
''' them back and saves them; Cancel changes nothing.
''' </summary>
Friend Class frmEditCategories
    Inherits System.Windows.Forms.Form
    Const Modulename As String = "frmEditCategories"

    ''' <summary>
    ''' Declared with upper bound cMaxLayers, so indices 1 to cMaxLayers line up with the 1-based
    ''' Categories indices the loops use; element 0 is never filled.
    ''' </summary>
    Private txtCategory(RMPLibrary.Constants.cMaxLayers) As TextBox
    Private WithEvents cmdSave As New Button With {.Text = "&Save"}
    ''' <summary>
    ''' Because DialogResult is Cancel, clicking this on a modally shown form closes it without any
    ''' handler running, so Categories keeps its old names.
    ''' </summary>
    Private WithEvents cmdCancel As New Button With {.Text = "&Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        ' With two columns, each label and text box added in the loop fill one row in turn; for
        ' example, the second row holds "Category 2" and its box.
        Dim tlpCategories As New TableLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .ColumnCount = 2, .AutoScroll = True}
        Dim flpButtons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
        Dim i As Integer

        For i = 1 To RMPLibrary.Constants.cMaxLayers
            ' Each box copies the name once, at construction, so the boxes don't follow changes
            ' made to Categories while the form is open.
            txtCategory(i) = New TextBox With {.Text = Categories(i), .Width = 200}
            tlpCategories.Controls.Add(New Label With {.Text = "Category " & i, .AutoSize = True, .Anchor = AnchorStyles.Left})
            tlpCategories.Controls.Add(txtCategory(i))
        Next i
        ' RightToLeft flow puts the first control added at the far right, so Cancel sits right and
        ' Save to its left.
        flpButtons.Controls.AddRange({cmdCancel, cmdSave})
        Me.Controls.Add(tlpCategories)
        Me.Controls.Add(flpButtons)
        Me.Text = "Edit Categories"
        Me.ClientSize = New Size(330, 600)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.AcceptButton = cmdSave
        Me.CancelButton = cmdCancel
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Dim i As Integer

        For i = 1 To RMPLibrary.Constants.cMaxLayers
            Categories(i) = txtCategory(i).Text
        Next i
        ' Saving comes before DialogResult is set, so the dialog closes with OK only after every
        ' name has been written back and saved.
        Categories.SaveCategories()
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
