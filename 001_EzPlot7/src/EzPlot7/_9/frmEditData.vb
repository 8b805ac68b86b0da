Namespace EzPlot7._9
Public Class frmEditData

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        ' Min and Max let the user enter the two ends in either order.
        Dim I1 As Long = System.Convert.ToInt64(Math.Min(Idx1.Value, Idx2.Value))
        Dim I2 As Long = System.Convert.ToInt64(Math.Max(Idx1.Value, Idx2.Value))
        Dim r As System.Windows.Forms.DialogResult

        If I1 = I2 Then
            r = System.Windows.Forms.MessageBox.Show("Index " & I1 & " data will be deleted.", "EzTrends Warning", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation)
        Else
            r = System.Windows.Forms.MessageBox.Show("Index " & I1 & " to Index " & I2 & " data will be deleted.", "EzTrends Warning", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End If

        If r = System.Windows.Forms.DialogResult.Yes Then
            DataEdited = True

            MainForm.menuSummary.Enabled = False

            Application.DoEvents()
            Me.TopMost = True
            Me.Hide()
            MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

            editCsvsheet(I1, I2)

            ' re-parse the csv sheet as the rawData data structure has been changed
            RawData1.Parsecsvsheet()

            ' This reads the row count from the edited sheet, so it must run after editCsvsheet
            ' and before the graphs are redrawn.
            getDataValues(I1, I2)
            Graph1.Plot()

            OptionGraph1.initPlot()

            MainForm.Cursor = System.Windows.Forms.Cursors.Default
        End If
        Me.Close()
    End Sub


    Private Sub getDataValues(ByVal start_idx As Long, ByVal end_idx As Long)
        Dim i As Integer
        Dim d As DrawData.data_struct
        Dim twin As Boolean

        If RawData1.isTwin Then
            twin = True
        Else
            twin = False
        End If

        ' read in the col data from the edited grid
        If twin Then
            For i = 0 To 89
                Me.Cursor = Cursors.WaitCursor
                d = RawData1.GetColData(Twin_Title(i))
                RawData1.GetVariables(i) = d
                Application.DoEvents()
                Me.Cursor = Cursors.Default
                Me.Refresh()
            Next
        Else
            For i = 0 To 52
                Me.Cursor = Cursors.WaitCursor
                d = RawData1.GetColData(Single_Title(i))
                RawData1.GetVariables(i) = d
                Application.DoEvents()
                Me.Cursor = Cursors.Default
                Me.Refresh()
            Next
        End If
    End Sub

    Private Sub editCsvsheet(ByVal idx1 As Long, ByVal idx2 As Long)

        ' Indexes idx1 to idx2 are removed from the grid and INDEX is renumbered from 0, so the
        ' remaining rows again run 0, 1, 2, … without gaps.
        RawData1.DeleteSpecifiedDataRows(CInt(idx1), CInt(idx2))
    End Sub

    Private Sub frmEditData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Indexes start at 0. With 10 data rows the highest index is 9.
        Dim rowNo As Long = RawData1.dgvCsvsheet.Rows.Count - 1

        Idx1.Maximum = rowNo
        Idx1.Minimum = 0
        Idx2.Maximum = rowNo
        Idx2.Minimum = 0
    End Sub
End Class
End Namespace
