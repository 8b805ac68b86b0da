' Fills a read-only dialog with details of the loaded flight data: aircraft ID, creating software
' and version, temperature, OAT and fuel-flow units, engine and cylinder counts, and a table of
' the selected flights. All values are read from shared state when the form loads, and the button
' only closes the form.
Imports System.Math

Namespace EzPlot7._9
Public Class frmFltDescript

    Private Sub frmFltDescript_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtAircraft.Text = AircraftID.Trim("_"c)
        txtCreated.Text = CreatedWith


        txtModel.Text = ModelNum
        txtVersion.Text = SWVer
        ' A BuildNum of -1 means no build information, so the build and beta fields stay hidden.
        If BuildNum <> -1 Then
            lblBuild.Visible = True
            lblBeta.Visible = True
            txtBuild.Visible = True
            txtBeta.Visible = True
            txtBuild.Text = BuildNum
            txtBeta.Text = BetaNum
        End If

        txtEGT.Text = EngUnit
        ' CHT and TIT show the same unit as EGT.
        txtCHT.Text = txtEGT.Text
        txtTIT.Text = txtEGT.Text
        Try
            ' If reading the first OAT unit throws, the box is left blank rather than failing the
            ' load.
            txtOAT.Text = OATUnit(0)
        Catch ex As Exception
            txtOAT.Text = ""
        End Try

        Try
            txtFF.Text = FFUnit(0)
        Catch ex As Exception
            txtFF.Text = ""
        End Try


        If RawData1.isTwin = True Then
            lblEngine.Text = 2
        Else
            lblEngine.Text = 1
        End If

        lblCyl.Text = RawData1.Cyl_Num

        ' List Flight time and dates----------
        ListDetails()
        ' ------------------------------------
    End Sub

    Private Sub ListDetails()
        Dim flt_str(4) As String

        Dim itmX As ListViewItem
        Dim J As Integer

        ' Columns are added on each call, so this runs once, from Load.
        ListView1.Columns.Add("Flight #", 50, HorizontalAlignment.Center)
        ListView1.Columns.Add("Record Date", 80, HorizontalAlignment.Center)
        ListView1.Columns.Add("Start Time", 80, HorizontalAlignment.Center)
        ListView1.Columns.Add("Duration (Hr.)", 80, HorizontalAlignment.Center)
        ListView1.Columns.Add("Interval (Sec.)", 80, HorizontalAlignment.Center)

        ListView1.GridLines = True
        ListView1.View = View.Details

        Dim I As Integer
        ' Adds one row per selected flight, so each flight array needs at least total_select
        ' entries.
        For I = 0 To total_select - 1
            flt_str(0) = FltID(I)
            flt_str(1) = FltDate(I)
            flt_str(2) = FltTime(I)
            flt_str(3) = FltDuration(I)
            flt_str(4) = RecInterval(I)
            itmX = New ListViewItem
            itmX.Text = "   " & flt_str(0)
            ' Fields 1 to 4 become subitems, in the same order as the columns after Flight #.
            For J = 1 To 4
                itmX.SubItems.Add(flt_str(J))
            Next J
            ListView1.Items.Add(itmX)
        Next I
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
End Namespace
