' Acts as the MDI parent of the trend viewer. Its menu handlers lay out a fixed set of child
' windows (left, right and option graphs, raw data, single or twin summary, lean-find graph) by
' sizing, showing and hiding them. RawData1.IsTwin picks the single- or twin-engine variant of
' each action. Toolbar buttons do no work of their own; they call PerformClick on a menu item, so
' each action lives in one handler. A simulator window is opened on demand, kept in a field and
' cleared through its Closed event, and cursor moves pass between the graphs and the simulator
' through initCursorPosition, GetCursorPosition and MoveSimulators. StartAction must run before
' another flight is loaded, because it closes the simulator and the children while RawData1 can
' still report the engine kind.
#Region "Imports"

Imports System.IO
Imports System.Web
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports GALDALOR.Instruments.Common
Imports GALDALOR.Instruments.Common.async_tasks
Imports System.Threading
Imports iPlotLibrary

#End Region

Namespace EzTrends

    ''' <summary>
    ''' Holds no flight data itself; it reads and arranges forms held outside this class, plus the
    ''' simulator and lean-find references kept in the fields below.
    ''' </summary>
    Public Class frmMain

#Region "Windows Form Designer generated code "

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

#Region "Variables"

        ''' <summary>
        ''' Set to True when a simulator window is created and back to False in On_simulatorClosed.
        ''' </summary>
        Dim simulatorOn As Boolean = False

#End Region

#Region "Global Variables"

        ''' <summary>
        ''' Created on demand by menuViewSimulator_Click and set back to Nothing by
        ''' On_simulatorClosed, so Nothing means no single-engine simulator is open and the next
        ''' request builds a new one.
        ''' </summary>
        Dim s_simulator As SingleSim
        ''' <summary>
        ''' Same lifetime as s_simulator, but used when RawData1.IsTwin is True.
        ''' </summary>
        Dim t_simulator As TwinSim
        ''' <summary>
        ''' Declared WithEvents so LF_Graph_Close can handle LFGraph_Close. The field is Nothing
        ''' until Lean Find is first opened, and again after that window closes or fails to
        ''' initialise.
        ''' </summary>
        WithEvents LF_Graph1 As frmLFData

#End Region

#End Region

#Region "Status Bar Control"

        ''' <summary>
        ''' Rewrites all four status panels on every tick, so panel 3 always shows the current time
        ''' and panel 2 rolls over to the new date while the program stays open. The statusbar must
        ''' have at least four panels, or the indexing throws.
        ''' </summary>
        Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
            StatusBar1.Panels(0).Text = "Display graphs and Data."
            StatusBar1.Panels(1).Text = "Copyright © 1999 - 2011 TorreMex. All Rights Reserved."
            StatusBar1.Panels(2).Text = "" & Today
            StatusBar1.Panels(3).Text = FormatDateTime(Now, DateFormat.LongTime)
        End Sub
#End Region

#Region "Menu: Help"
        Private Sub menuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAbout.Click
            Dim objab As New frmAbout
            objab.ShowDialog()
        End Sub

        Private Sub menuDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDoc.Click
            ' ApplicationDir is joined to the file name with no separator, so it must already end
            ' with one. Start returns False instead of throwing when the file cannot be opened,
            ' and that result drives the message below.
            Dim started As Boolean = ChildProcess.Start(ApplicationDir & "EzTrendsHelp.pdf", "", Nothing)
            Application.DoEvents()
            If Not started Then
                ' this program cannot open PDF files for some reason
                ' (for instance if there is no set default for opening
                ' PDFs and the user does not have Adobe Acrobat Reader
                ' or if the unit is a windows CE unit
                MessageBox.Show("Unable to show Help.  Help requires Adobe Acrobat Reader.", "No PDF viewer?", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Sub
#End Region

#Region " Tool Bar "

        Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
            ' The case values are button indexes in the toolbar's collection, so reordering or
            ' inserting buttons in the designer changes which menu item runs. Case order does not
            ' matter, which is why 6 can sit last. On a single-engine flight, button 1 only shows
            ' a message because there is no right graph.
            Select Case ToolBar1.Buttons.IndexOf(e.Button)
                Case 0
                    If Not RawData1.IsTwin Then
                        menuSingleMain.PerformClick()
                    Else
                        menuTwinLeft.PerformClick()
                    End If

                Case 1
                    If Not RawData1.IsTwin Then
                        MessageBox.Show("This is a ""Single Engine"". No ""Right Graph"".", "EzTrends")
                    Else
                        menuTwinRight.PerformClick()
                    End If
                Case 2
                    If Not RawData1.IsTwin Then
                        menuSingleOption.PerformClick()
                    Else
                        menuTwinOption.PerformClick()
                    End If
                Case 3
                    If Not RawData1.IsTwin Then
                        menuSingleData.PerformClick()
                    Else
                        menuTwinData.PerformClick()
                    End If
                Case 4
                    menuViewSimulator.PerformClick()
                Case 5
                    Dim i As System.Windows.Forms.DialogResult
                    ' Only a Yes answer goes on to menuFileBackStart, which closes all flight
                    ' windows through StartAction.
                    i = MessageBox.Show("Are you sure you want to exit current flight(s) ?", "EzTrends Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If i = Windows.Forms.DialogResult.Yes Then
                        menuFileBackStart.PerformClick()
                    End If
                Case 7
                    menuFileImport.PerformClick()
                Case 8
                    mnuDataExport.PerformClick()
                Case 9
                    mnuLFData.PerformClick()
                Case 10
                    menuDoc.PerformClick()
                Case 6
                    menuNewFile.PerformClick()
            End Select
        End Sub
#End Region

#Region "Menu: File"

        ''' <summary>
        ''' End stops the process at once, so no form-closing or disposal code in this program runs
        ''' after it.
        ''' </summary>
        Private Sub menuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileExit.Click
            End
        End Sub

        ''' <summary>
        ''' Tears down the current flight view before another flight is picked. RemoveSimulator and
        ''' the IsTwin checks read RawData1, so they must run before RawData1.Close. Closing the
        ''' simulator first also raises its Closed event, which resets cursors on graphs that are
        ''' still open. The lean-find window is closed only if it exists.
        ''' </summary>
        Private Sub StartAction()
            RemoveSimulator()
            ' Global flag that StartAction sets every time; its reader is elsewhere.
            ClickImport = True
            If RawData1.IsTwin Then
                RightGraph1.Close()
                SummaryTwin1.Close()
            Else
                Summary1.Close()
            End If
            Graph1.Close()
            OptionGraph1.Close()

            RawData1.Close()

            If LF_Graph1 IsNot Nothing Then
                LF_Graph1.Close()
            End If

            ' Leaves the main form hidden with its menu disabled; each caller then shows the
            ' window that replaces it.
            EnableMainMenu(False)
            Me.Hide()

        End Sub

        ''' <summary>
        ''' PlotDB picks the source of flights: False shows the archive file list, True shows the
        ''' database flight list.
        ''' </summary>
        Private Sub menuFileImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileImport.Click
            StartAction()
            Me.Cursor = Cursors.WaitCursor
            If Not PlotDB Then
                ' Clears any earlier pick so the archive list opens with nothing preselected.
                frmArchives1.lstFlights.ClearSelected()
                frmArchives1.Show()
            Else
                frmdisplayflights1.Show()
            End If
            Me.Cursor = Cursors.Default

        End Sub

        ''' <summary>
        ''' Acts only in file mode; in database mode the item does nothing, not even StartAction.
        ''' </summary>
        Private Sub menuNewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNewFile.Click
            If Not PlotDB Then
                StartAction()
                frmArchives1.Show()
                frmArchives1.SelectDecompFile(frmArchives1.fType)
            End If
        End Sub

        ''' <summary>
        ''' Returns to the start window and closes whichever flight-picking window belongs to the
        ''' current PlotDB mode.
        ''' </summary>
        Private Sub menuFileBackStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileBackStart.Click
            StartAction()
            frmEzSave1.Show()

            If Not PlotDB Then
                frmArchives1.Close()
            Else
                frmdisplayflights1.Close()
            End If

        End Sub
#End Region

#Region "Menu: Single Engine"

        ''' <summary>
        ''' Each single-engine layout calls ActivePrint and SetWindowsNormal first, then sizes and
        ''' shows its windows, then hides every one of RawData1, Summary1, Graph1 and OptionGraph1
        ''' that it did not show. ActivePrint gets True only for the maximized data and summary
        ''' views.
        ''' </summary>
        Private Sub menuSingleData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSingleData.Click
            ActivePrint(True)
            SetWindowsNormal()
            RawData1.WindowState = FormWindowState.Maximized
            RawData1.Show()
            Summary1.Hide()
            Graph1.Hide()
            OptionGraph1.Hide()
        End Sub

        ''' <summary>
        ''' Stacks Graph1 over RawData1. With a 1000 x 800 client area, Graph1 is 1000 x 400 at
        ''' (0,0) and RawData1 is 1000 x 325 at top 400, leaving 75 pixels below it. The / operator
        ''' yields a Double, and assigning it to an Integer property rounds half to even: a height
        ''' of 801 gives 400.5, which becomes 400.
        ''' </summary>
        Private Sub menuSingleDataMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSingleDataMain.Click
            ActivePrint(False)
            SetWindowsNormal()
            ' Manual start position makes Windows Forms use the Left and Top set here when the
            ' forms are first shown, instead of placing them itself.
            Graph1.StartPosition = FormStartPosition.Manual
            RawData1.StartPosition = FormStartPosition.Manual
            Graph1.Width = Me.ClientSize.Width
            Graph1.Height = Me.ClientSize.Height / 2
            Graph1.Left = 0
            Graph1.Top = 0
            Graph1.Show()

            RawData1.Width = Graph1.Width
            RawData1.Height = (Me.ClientSize.Height / 2) - 75
            RawData1.Left = 0
            RawData1.Top = Graph1.Top + Graph1.Height
            RawData1.Show()

            Summary1.Hide()
            OptionGraph1.Hide()

        End Sub

        ''' <summary>
        ''' Maximizes the main graph alone, so no size math is needed.
        ''' </summary>
        Private Sub menuSingleMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSingleMain.Click
            ActivePrint(False)
            SetWindowsNormal()
            Graph1.WindowState = FormWindowState.Maximized
            Graph1.Show()
            RawData1.Hide()
            Summary1.Hide()
            OptionGraph1.Hide()

        End Sub

        Private Sub menuSingleOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSingleOption.Click
            ActivePrint(False)
            SetWindowsNormal()
            OptionGraph1.WindowState = FormWindowState.Maximized
            OptionGraph1.Show()
            RawData1.Hide()
            Summary1.Hide()
            Graph1.Hide()
        End Sub

        ''' <summary>
        ''' Same stacking as menuSingleDataMain, but with OptionGraph1 in the lower pane instead of
        ''' the raw data.
        ''' </summary>
        Private Sub menuSingleMO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSingleMO.Click
            ActivePrint(False)
            SetWindowsNormal()
            Graph1.Width = Me.ClientSize.Width
            OptionGraph1.Width = Graph1.Width
            Graph1.Height = Me.ClientSize.Height / 2
            OptionGraph1.Height = (Me.ClientSize.Height) / 2 - 75
            Graph1.Left = 0
            Graph1.Top = 0
            OptionGraph1.Left = 0
            OptionGraph1.Top = Graph1.Top + Graph1.Height
            Graph1.Show()
            OptionGraph1.Show()
            RawData1.Hide()
            Summary1.Hide()
        End Sub

        ''' <summary>
        ''' Puts OptionGraph1 on top and RawData1 below, with the same half-height and 75-pixel
        ''' split as the other stacked layouts.
        ''' </summary>
        Private Sub menuSingleDataOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSingleDataOption.Click
            ActivePrint(False)
            SetWindowsNormal()
            OptionGraph1.StartPosition = FormStartPosition.Manual
            RawData1.StartPosition = FormStartPosition.Manual
            OptionGraph1.Width = Me.ClientSize.Width
            OptionGraph1.Height = Me.ClientSize.Height / 2
            OptionGraph1.Left = 0
            OptionGraph1.Top = 0
            OptionGraph1.Show()

            RawData1.Width = OptionGraph1.Width
            RawData1.Height = (Me.ClientSize.Height / 2) - 75
            RawData1.Left = 0
            RawData1.Top = OptionGraph1.Top + OptionGraph1.Height
            RawData1.Show()
            Summary1.Hide()
            Graph1.Hide()
        End Sub

        ''' <summary>
        ''' Showing the summary can throw. The error text is shown, Finally puts the cursor back
        ''' even on failure, and the other windows are hidden either way.
        ''' </summary>
        Private Sub menuSingleSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSingleSummary.Click
            ActivePrint(True)
            SetWindowsNormal()
            Summary1.WindowState = FormWindowState.Maximized
            Try
                Me.Cursor = Cursors.WaitCursor
                Summary1.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                Me.Cursor = Cursors.Default
            End Try
            RawData1.Hide()
            Graph1.Hide()
            OptionGraph1.Hide()

        End Sub
#End Region

#Region "Menu: Twin Engine"

        ''' <summary>
        ''' The twin-engine layouts mirror the single-engine ones, using SummaryTwin1 in place of
        ''' Summary1 and also hiding RightGraph1 whenever it is not part of the layout.
        ''' </summary>
        Private Sub menuTwinLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinLeft.Click
            ActivePrint(False)
            SetWindowsNormal()
            Graph1.WindowState = FormWindowState.Maximized
            Graph1.Show()
            RawData1.Hide()
            SummaryTwin1.Hide()
            OptionGraph1.Hide()
            RightGraph1.Hide()

        End Sub

        Private Sub menuTwinRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinRight.Click
            ActivePrint(False)
            SetWindowsNormal()
            RightGraph1.WindowState = FormWindowState.Maximized
            RightGraph1.Show()
            RawData1.Hide()
            SummaryTwin1.Hide()
            OptionGraph1.Hide()
            Graph1.Hide()

        End Sub

        Private Sub menuTwinOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinOption.Click
            ActivePrint(False)
            SetWindowsNormal()
            OptionGraph1.WindowState = FormWindowState.Maximized
            OptionGraph1.Show()
            RawData1.Hide()
            SummaryTwin1.Hide()
            Graph1.Hide()
            RightGraph1.Hide()

        End Sub

        ''' <summary>
        ''' Three panes: left and right graphs side by side on top, the option graph across the
        ''' bottom. Client sizes are read before SetWindowsNormal. With 1000 x 800, Graph1 is 500 x
        ''' 400 at (0,0), RightGraph1 is 500 x 400 at (500,0), and OptionGraph1 is 1000 x 325 at
        ''' (0,400).
        ''' </summary>
        Private Sub menuTwinLRO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinLRO.Click
            Dim wh As Integer
            Dim ww As Integer
            ActivePrint(False)
            wh = MainForm.ClientSize.Height
            ww = MainForm.ClientSize.Width
            SetWindowsNormal()
            Graph1.Width = ww / 2
            Graph1.Height = wh / 2
            RightGraph1.Width = ww / 2
            RightGraph1.Height = wh / 2
            OptionGraph1.Width = ww
            OptionGraph1.Height = (wh) / 2 - 75
            Graph1.Left = 0
            Graph1.Top = 0
            RightGraph1.Left = Graph1.Left + Graph1.Width
            RightGraph1.Top = Graph1.Top
            OptionGraph1.Left = Graph1.Left
            OptionGraph1.Top = Graph1.Top + Graph1.Height
            Graph1.Show()
            RightGraph1.Show()
            OptionGraph1.Show()
            RawData1.Hide()
            SummaryTwin1.Hide()

        End Sub

        ''' <summary>
        ''' Left graph over the option graph, each using half the client height, less 75 pixels for
        ''' the bottom one.
        ''' </summary>
        Private Sub menuTwinLeftOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinLeftOption.Click
            ActivePrint(False)
            SetWindowsNormal()
            Graph1.Width = Me.ClientSize.Width
            OptionGraph1.Width = Graph1.Width
            Graph1.Height = Me.ClientSize.Height / 2
            OptionGraph1.Height = (Me.ClientSize.Height) / 2 - 75
            Graph1.Left = 0
            Graph1.Top = 0
            OptionGraph1.Left = 0
            OptionGraph1.Top = Graph1.Top + Graph1.Height
            Graph1.Show()
            OptionGraph1.Show()
            RawData1.Hide()
            SummaryTwin1.Hide()
            RightGraph1.Hide()

        End Sub

        ''' <summary>
        ''' Same split as menuTwinLeftOption, with the right-engine graph on top and the left graph
        ''' hidden.
        ''' </summary>
        Private Sub menuTwinRightOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinRightOption.Click
            ActivePrint(False)
            SetWindowsNormal()
            RightGraph1.Width = Me.ClientSize.Width
            OptionGraph1.Width = RightGraph1.Width
            RightGraph1.Height = Me.ClientSize.Height / 2
            OptionGraph1.Height = (Me.ClientSize.Height) / 2 - 75
            RightGraph1.Left = 0
            RightGraph1.Top = 0
            OptionGraph1.Left = 0
            OptionGraph1.Top = RightGraph1.Top + RightGraph1.Height
            RightGraph1.Show()
            OptionGraph1.Show()
            SummaryTwin1.Hide()
            RawData1.Hide()
            Graph1.Hide()

        End Sub


        ''' <summary>
        ''' Full-screen raw data for a twin flight; ActivePrint gets True here as in the other
        ''' maximized data views.
        ''' </summary>
        Private Sub menuTwinData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinData.Click
            ActivePrint(True)
            SetWindowsNormal()
            RawData1.WindowState = FormWindowState.Maximized
            RawData1.Show()
            Graph1.Hide()
            OptionGraph1.Hide()
            RightGraph1.Hide()
            SummaryTwin1.Hide()
        End Sub


        ''' <summary>
        ''' Left graph over the raw data, with RawData1 switched to manual placement so its computed
        ''' Top is used on first show.
        ''' </summary>
        Private Sub menuTwinDataLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinDataLeft.Click
            ActivePrint(False)
            SetWindowsNormal()
            Graph1.Width = Me.ClientSize.Width
            Graph1.Height = Me.ClientSize.Height / 2
            Graph1.Left = 0
            Graph1.Top = 0
            Graph1.Show()
            RawData1.StartPosition = FormStartPosition.Manual
            RawData1.Width = Graph1.Width
            RawData1.Height = (Me.ClientSize.Height / 2) - 75
            RawData1.Left = 0
            RawData1.Top = Graph1.Top + Graph1.Height
            RawData1.Show()
            SummaryTwin1.Hide()
            OptionGraph1.Hide()
            RightGraph1.Hide()

        End Sub

        ''' <summary>
        ''' Same as menuTwinDataLeft, with the right-engine graph on top.
        ''' </summary>
        Private Sub menuTwinDataRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinDataRight.Click
            ActivePrint(False)
            SetWindowsNormal()
            RightGraph1.Width = Me.ClientSize.Width
            RightGraph1.Height = Me.ClientSize.Height / 2
            RightGraph1.Left = 0
            RightGraph1.Top = 0
            RightGraph1.Show()
            RawData1.StartPosition = FormStartPosition.Manual
            RawData1.Width = RightGraph1.Width
            RawData1.Height = (Me.ClientSize.Height / 2) - 75
            RawData1.Left = 0
            RawData1.Top = RightGraph1.Top + RightGraph1.Height
            RawData1.Show()
            Graph1.Hide()
            OptionGraph1.Hide()
            SummaryTwin1.Hide()

        End Sub

        ''' <summary>
        ''' Option graph over the raw data. RawData1's start position is not changed here.
        ''' </summary>
        Private Sub menuTwinDataOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinDataOption.Click
            ActivePrint(False)
            SetWindowsNormal()
            OptionGraph1.Width = Me.ClientSize.Width
            OptionGraph1.Height = Me.ClientSize.Height / 2
            OptionGraph1.Left = 0
            OptionGraph1.Top = 0
            OptionGraph1.Show()
            RawData1.Width = OptionGraph1.Width
            RawData1.Height = (Me.ClientSize.Height / 2) - 75
            RawData1.Left = 0
            RawData1.Top = OptionGraph1.Top + OptionGraph1.Height
            RawData1.Show()
            Graph1.Hide()
            RightGraph1.Hide()
            SummaryTwin1.Hide()
        End Sub


        ''' <summary>
        ''' Left and right graphs share the top half, and RawData1 spans the full width below,
        ''' starting at the bottom edge of Graph1.
        ''' </summary>
        Private Sub menuTwinDataLR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTwinDataLR.Click
            ActivePrint(False)
            SetWindowsNormal()

            Graph1.Width = MainForm.ClientSize.Width / 2
            Graph1.Height = MainForm.ClientSize.Height / 2
            Graph1.Left = 0
            Graph1.Top = 0
            Graph1.Show()

            RightGraph1.Width = MainForm.ClientSize.Width / 2
            RightGraph1.Height = MainForm.ClientSize.Height / 2
            RightGraph1.Left = Graph1.Left + Graph1.Width
            RightGraph1.Top = Graph1.Top
            RightGraph1.Show()

            RawData1.StartPosition = FormStartPosition.Manual
            RawData1.Width = MainForm.ClientSize.Width
            RawData1.Height = (MainForm.ClientSize.Height / 2) - 75
            RawData1.Left = Graph1.Left
            RawData1.Top = Graph1.Top + Graph1.Height

            RawData1.Show()
            SummaryTwin1.Hide()
            OptionGraph1.Hide()
        End Sub
#End Region

#Region "Menu: View Summary"

        ''' <summary>
        ''' The summary gets a fixed height of 295 and the data grid takes the rest less 75. With an
        ''' 800-pixel client height, RawData1 is 430 high at top 295. Exceptions from showing the
        ''' summary are discarded, and DoEvents lets it paint before the grid is placed.
        ''' </summary>
        Private Sub menuSSumData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSSumData.Click
            ActivePrint(False)
            SetWindowsNormal()
            Summary1.StartPosition = FormStartPosition.Manual
            RawData1.StartPosition = FormStartPosition.Manual
            Summary1.Width = Me.ClientSize.Width
            Summary1.Height = 295
            RawData1.Width = Me.ClientSize.Width
            RawData1.Height = (Me.ClientSize.Height - Summary1.Height) - 75
            Summary1.Left = 0
            Summary1.Top = 0
            Try
                Summary1.Show()
                Application.DoEvents()
            Catch ex As Exception
            End Try
            RawData1.Left = 0
            RawData1.Top = Summary1.Top + Summary1.Height
            Graph1.Hide()
            OptionGraph1.Hide()
            RawData1.Show()

        End Sub

        ''' <summary>
        ''' Twin version of menuSSumData with a 305-pixel summary. With an 800-pixel client height,
        ''' RawData1 gets 800 - 305 - 75 = 420 and is placed at top 305 before either form is shown.
        ''' </summary>
        Private Sub menuTSumData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTSumData.Click
            ActivePrint(False)
            SetWindowsNormal()
            SummaryTwin1.StartPosition = FormStartPosition.Manual
            RawData1.StartPosition = FormStartPosition.Manual
            SummaryTwin1.Width = Me.ClientSize.Width
            SummaryTwin1.Height = 305
            RawData1.Width = Me.ClientSize.Width
            RawData1.Height = (Me.ClientSize.Height - SummaryTwin1.Height) - 75
            SummaryTwin1.Left = 0
            SummaryTwin1.Top = 0

            RawData1.Left = 0
            RawData1.Top = SummaryTwin1.Top + SummaryTwin1.Height
            Try
                SummaryTwin1.Show()
                Application.DoEvents()
            Catch ex As Exception
            End Try
            Graph1.Hide()
            OptionGraph1.Hide()
            RightGraph1.Hide()
            RawData1.Show()

        End Sub

        ''' <summary>
        ''' Twin counterpart of menuSingleSummary, with the same cursor handling and error message.
        ''' </summary>
        Private Sub MenuTwinSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTwinSummary.Click
            ActivePrint(True)
            SetWindowsNormal()
            SummaryTwin1.WindowState = FormWindowState.Maximized
            Try
                Me.Cursor = Cursors.WaitCursor
                SummaryTwin1.Show()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                Me.Cursor = Cursors.Default
            End Try
            RawData1.Hide()
            Graph1.Hide()
            OptionGraph1.Hide()
            RightGraph1.Hide()

        End Sub
#End Region

#Region "Menu: Print "

        ''' <summary>
        ''' With no active child the handler returns before any capture. Otherwise the child is
        ''' resized and made borderless, and its bitmap is loaded into a modal preview. Nothing here
        ''' restores the child's border or size after the preview closes.
        ''' </summary>
        Private Sub menuFilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFilePrint.Click
            Dim objFrmP As New frmPreview
            Dim objFrmC As New CaptureForm
            If ActiveMdiChild Is Nothing Then Exit Sub
            FormatPrintingForm()
            Dim timerStart As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
            ' Pumps messages for about one second so the child, just resized and made borderless,
            ' repaints before CreateBitmap captures it. The stopwatch measures elapsed time.
            While timerStart.ElapsedMilliseconds <= 1000
                Application.DoEvents()
            End While
            ' Captures MainForm.ActiveMdiChild, the same child that FormatPrintingForm just
            ' resized.
            objFrmP.picPreview.Image = CaptureForm.CreateBitmap(MainForm.ActiveMdiChild)
            objFrmP.ShowDialog()

        End Sub

        ''' <summary>
        ''' Fills the client area, less 10 pixels of width and 30 of height: a 1000 x 800 client
        ''' gives a 990 x 770 child at (0,0). Callers must first check that ActiveMdiChild is not
        ''' Nothing.
        ''' </summary>
        Private Sub FormatPrintingForm()

            ActiveMdiChild.WindowState = FormWindowState.Normal
            ActiveMdiChild.StartPosition = FormStartPosition.Manual
            ActiveMdiChild.Width = MainForm.ClientSize.Width - 10
            ActiveMdiChild.Height = MainForm.ClientSize.Height - 30
            ActiveMdiChild.Top = 0
            ActiveMdiChild.Left = 0
            ActiveMdiChild.FormBorderStyle = FormBorderStyle.None

        End Sub
#End Region

#Region "MDI form closing"

        ''' <summary>
        ''' Runs the exit menu item, whose End stops the process instead of letting the close
        ''' finish. MyBase.OnClosing is not called.
        ''' </summary>
        Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
            menuFileExit.PerformClick()
        End Sub
#End Region

#Region " View "

        Private Sub MenuViewDescript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuViewDescript.Click
            Dim objFlight As New frmFltDescript
            objFlight.ShowDialog()
        End Sub

        ''' <summary>
        ''' ShowDialog blocks until the configuration dialog is dismissed; the loop below then
        ''' re-enables every open form.
        ''' </summary>
        Private Sub MenuViewConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuViewConfig.Click
            OptionCfg.ShowDialog()
            ' The dialog ends by hiding itself; Mono then leaves the open windows disabled.
            For Each f As Form In Application.OpenForms
                f.Enabled = True
            Next
        End Sub

        ''' <summary>
        ''' Before the cylinder check, the graphs are switched to all-point plotting and their zoom
        ''' in/out buttons are hidden, so both take effect even when the message is shown. Only 4-
        ''' or 6-cylinder data opens a simulator. An open simulator is reused, and either way the
        ''' graph cursors move to its rec_idx and it is brought to the front. Cyl_Num 8 only shows
        ''' the message.
        ''' </summary>
        Private Sub menuViewSimulator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuViewSimulator.Click
            changetoAllPointsPlot()
            toggleZoomButtons(False)
            If RawData1.Cyl_Num = 6 Or RawData1.Cyl_Num = 4 Then
                If Not RawData1.IsTwin Then
                    If s_simulator Is Nothing Then
                        s_simulator = New SingleSim
                        ' Hooking Closed lets On_simulatorClosed clear the field, so the next
                        ' request builds a fresh window.
                        AddHandler s_simulator.Closed, AddressOf On_simulatorClosed
                        s_simulator.Show()
                        simulatorOn = True

                    End If
                    initCursorPosition(s_simulator.rec_idx)
                    s_simulator.Focus()
                    s_simulator.TopMost = True
                Else
                    If t_simulator Is Nothing Then
                        t_simulator = New TwinSim
                        AddHandler t_simulator.Closed, AddressOf On_simulatorClosed
                        t_simulator.Show()
                        simulatorOn = True
                    End If
                    initCursorPosition(t_simulator.rec_idx)
                    t_simulator.Focus()
                    t_simulator.TopMost = True
                End If
            Else
                MessageBox.Show("This is not 4 or 6 cylinders.", "EzTrends")
            End If
        End Sub

        ''' <summary>
        ''' The right graph is touched only for twin flights, matching the other handlers that use
        ''' RightGraph1.
        ''' </summary>
        Private Sub toggleZoomButtons(ByVal flg As Boolean)
            setToolButtons(Graph1.AxiPlotX1, flg)
            setToolButtons(OptionGraph1.AxiPlotX1, flg)
            If RawData1.IsTwin Then
                setToolButtons(RightGraph1.AxiPlotX1, flg)
            End If
        End Sub

        ''' <summary>
        ''' Zoom box and axes-mode buttons are hidden whatever flg is; only the zoom in/out buttons
        ''' follow it.
        ''' </summary>
        Private Sub setToolButtons(ByVal axplot As AxiPlotLibrary.AxiPlotX, ByVal flg As Boolean)
            axplot.ToolBar(0).ShowZoomBoxButton = False 'No zoom box
            axplot.ToolBar(0).ShowZoomInOutButtons = flg
            axplot.ToolBar(0).ShowAxesModeButtons = False
        End Sub

        ''' <summary>
        ''' Resets each graph's point counter to 0 and replots only the graphs whose counter was not
        ''' already 0, so a repeated call costs no redraw. Then it gives every graph a vertical data
        ''' cursor. When AddFlight is False and seconds are shown, it switches to H:M:S and replots
        ''' Graph1 and OptionGraph1, not RightGraph1. DoEvents lets the wait cursor appear before
        ''' the slow replots.
        ''' </summary>
        Private Sub changetoAllPointsPlot()
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            If PlotPoints <> 0 Then
                PlotPoints = 0
                Graph1.movePoint = PlotPoints
                Graph1.rePlot(Graph1.dataSeries)
            End If

            If OplotPoints <> 0 Then
                OplotPoints = 0
                OptionGraph1.movePoint = OplotPoints
                OptionGraph1.ReplotAfterConfig()
            End If

            If Not (RPlotPoints = 0) Then
                RPlotPoints = 0
                RightGraph1.movePoint = RPlotPoints
                RightGraph1.replot(RightGraph1.dataSeries)
            End If
            Graph1.AxiPlotX1.DataCursor(0).Style = TxiPlotDataCursorStyle.iPlotCursorVertical
            OptionGraph1.AxiPlotX1.DataCursor(0).Style = TxiPlotDataCursorStyle.iPlotCursorVertical
            If RawData1.IsTwin Then
                RightGraph1.AxiPlotX1.DataCursor(0).Style = TxiPlotDataCursorStyle.iPlotCursorVertical
            End If
            If Not AddFlight Then
                If ShowSeconds Then
                    ShowSeconds = False
                    menuHMS.Checked = True
                    menuSeconds.Checked = False
                    Graph1.Plot()
                    OptionGraph1.initPlot()
                End If

            End If

            Me.Cursor = Cursors.Default
        End Sub

        ''' <summary>
        ''' Undoes what opening the simulator set up: row 0 highlighted, cursors at 0 and off,
        ''' handler removed, field cleared, zoom buttons back. IsTwin picks the field, so it must
        ''' still report the same engine kind as when the simulator was opened.
        ''' </summary>
        Private Sub On_simulatorClosed(ByVal sender As Object, ByVal e As System.EventArgs)
            HighlightDataRow(0)
            Graph1.AxiPlotX1.DataCursor(0).Pointer1Position = 0
            OptionGraph1.AxiPlotX1.DataCursor(0).Pointer1Position = 0
            Graph1.AxiPlotX1.DataCursor(0).Style = TxiPlotDataCursorStyle.iPlotCursorOff
            OptionGraph1.AxiPlotX1.DataCursor(0).Style = TxiPlotDataCursorStyle.iPlotCursorOff
            If RawData1.IsTwin = False Then
                RemoveHandler s_simulator.Closed, AddressOf On_simulatorClosed
                s_simulator = Nothing
            Else
                RemoveHandler t_simulator.Closed, AddressOf On_simulatorClosed
                RightGraph1.AxiPlotX1.DataCursor(0).Pointer1Position = 0
                RightGraph1.AxiPlotX1.DataCursor(0).Style = TxiPlotDataCursorStyle.iPlotCursorOff
                t_simulator = Nothing
            End If
            simulatorOn = False
            toggleZoomButtons(True)
        End Sub

        ''' <summary>
        ''' Close raises the simulator's Closed event, so On_simulatorClosed does the cleanup and
        ''' clears the field; nothing else is reset here.
        ''' </summary>
        Private Sub RemoveSimulator()
            If RawData1.IsTwin = False Then
                If s_simulator IsNot Nothing Then
                    s_simulator.Close()

                End If
            Else
                If t_simulator IsNot Nothing Then
                    t_simulator.Close()

                End If
            End If
        End Sub

        ''' <summary>
        ''' Before the cursor is placed, any graph that is thinned (movePoint not 0) is replotted at
        ''' full points, so a record index maps to a plotted point. Cursors are then activated and
        ''' moved to idx, and the matching data row is highlighted. The right graph is included only
        ''' for twin flights.
        ''' </summary>
        Public Sub initCursorPosition(ByVal idx As Integer)
            If Graph1.movePoint <> 0 Then
                Graph1.movePoint = 0
                Graph1.rePlot(Graph1.dataSeries)
            End If
            initCursorState(Graph1.AxiPlotX1, idx)

            If OptionGraph1.movePoint <> 0 Then
                OptionGraph1.movePoint = 0
                OptionGraph1.ReplotAfterConfig()
            End If
            initCursorState(OptionGraph1.AxiPlotX1, idx)

            If RawData1.IsTwin Then
                If RightGraph1.movePoint <> 0 Then
                    RightGraph1.movePoint = 0
                    RightGraph1.replot(RightGraph1.dataSeries)
                End If
                initCursorState(RightGraph1.AxiPlotX1, idx)
            End If
            ChangeGraphCursorPosition(idx)
            HighlightDataRow(idx)
        End Sub

        ''' <summary>
        ''' Treats the cursor position as a percentage from 0 to 100 of the record range. With
        ''' total_rec 501 and position 50, the index is 500 / 100 * 50 = 250. Assigning the Double
        ''' to a Long rounds half to even, so total_rec 200 at 50 gives 99.5, which becomes 100.
        ''' With no simulator open, d_idx stays 0 and MoveSimulators does nothing.
        ''' </summary>
        Public Sub GetCursorPosition(ByVal xplot As AxiPlotLibrary.AxiPlotX)

            Dim o_pos As Double
            Dim d_idx As Long

            o_pos = xplot.DataCursor(0).Pointer1Position

            If Not (s_simulator Is Nothing) Then
                d_idx = (s_simulator.total_rec - 1) / 100 * o_pos
            ElseIf Not (t_simulator Is Nothing) Then
                d_idx = (t_simulator.total_rec - 1) / 100 * o_pos
            End If

            MoveSimulators(d_idx)

        End Sub

        ''' <summary>
        ''' Resumes the plot toolbar and clicks the cursor button only when the cursor is not
        ''' already active, so repeated calls leave it on.
        ''' </summary>
        Private Sub initCursorState(ByVal xplot As AxiPlotLibrary.AxiPlotX, ByVal idx As Integer)
            xplot.ToolBar(0).DoButtonClickResume()
            If xplot.ToolBar(0).CursorActive = False Then
                xplot.ToolBar(0).DoButtonClickCursor()
                xplot.DataCursor(0).Visible = True
            End If
        End Sub

        ''' <summary>
        ''' Single-engine simulator takes precedence; rec_idx is stored before displayAll so the
        ''' window's own index matches what it shows.
        ''' </summary>
        Public Sub MoveSimulators(ByVal data_idx As Long)

            If Not (s_simulator Is Nothing) Then
                s_simulator.rec_idx = data_idx
                s_simulator.displayAll(data_idx)
            ElseIf Not (t_simulator Is Nothing) Then
                t_simulator.rec_idx = data_idx
                t_simulator.displayAll(data_idx)
            End If
        End Sub


        ''' <summary>
        ''' Toggles the menu check and all graph titles together; the right graph follows only on
        ''' twin flights.
        ''' </summary>
        Private Sub menuViewTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuViewTitle.Click
            If menuViewTitle.Checked = True Then
                menuViewTitle.Checked = False
                Graph1.AxiPlotX1.TitleVisible = False
                OptionGraph1.AxiPlotX1.TitleVisible = False
                If RawData1.IsTwin Then
                    RightGraph1.AxiPlotX1.TitleVisible = False
                End If
            Else
                menuViewTitle.Checked = True
                Graph1.AxiPlotX1.TitleVisible = True
                OptionGraph1.AxiPlotX1.TitleVisible = True
                If RawData1.IsTwin Then
                    RightGraph1.AxiPlotX1.TitleVisible = True
                End If
            End If
        End Sub

        ''' <summary>
        ''' Both engine-type menu items share this handler, and exactly one stays checked. With
        ''' Cyl_Num 0, which mnuLFData treats as turbine data, clicks are ignored. The matching
        ''' summary form then refreshes its engine-type display.
        ''' </summary>
        Private Sub switch_enginetype(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuLycoming.Click, menuContinental.Click
            If RawData1.Cyl_Num = 0 Then
                Exit Sub
            End If
            If sender Is menuLycoming Then
                menuLycoming.Checked = True
                menuContinental.Checked = False
            Else
                menuContinental.Checked = True
                menuLycoming.Checked = False
            End If
            If Not RawData1.IsTwin Then
                Summary1.ShowEngineType()
            Else
                SummaryTwin1.ShowEngineType()
            End If
        End Sub

        ''' <summary>
        ''' The simulator is closed before the edit window opens; the edit form stays above other
        ''' windows.
        ''' </summary>
        Private Sub MenuDeleteData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDeleteData.Click
            RemoveSimulator()
            Dim objEditForm As New frmEditData
            objEditForm.Show()
            objEditForm.TopMost = True
        End Sub

        ''' <summary>
        ''' Any close of the main form ends the program through the exit menu item.
        ''' </summary>
        Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
            menuFileExit.PerformClick()
        End Sub

        ''' <summary>
        ''' Both time-axis handlers follow the same order: reset moving-average flags, set the mode
        ''' and menu checks, then replot every open graph. The right graph is replotted only for
        ''' twin flights and the lean-find graph only when it exists.
        ''' </summary>
        Private Sub menuSeconds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSeconds.Click
            ' ShowSeconds is set before the replot, as in changetoAllPointsPlot.
            InitMoveAvgFlg()
            ShowSeconds = True
            menuSeconds.Checked = True
            menuHMS.Checked = False
            Me.Cursor = Cursors.WaitCursor
            Graph1.Plot()
            If RawData1.IsTwin Then RightGraph1.Plot()
            OptionGraph1.initPlot()
            If LF_Graph1 IsNot Nothing Then LF_Graph1.initplot()
            Me.Cursor = Cursors.Default
        End Sub

        Private Sub menuHMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHMS.Click
            InitMoveAvgFlg()
            ShowSeconds = False
            menuSeconds.Checked = False
            menuHMS.Checked = True
            Me.Cursor = Cursors.WaitCursor
            Graph1.Plot()
            If RawData1.IsTwin Then RightGraph1.Plot()
            OptionGraph1.initPlot()
            If LF_Graph1 IsNot Nothing Then LF_Graph1.initplot()
            Me.Cursor = Cursors.Default
        End Sub

        ''' <summary>
        ''' The toolbar's visibility follows the menu check.
        ''' </summary>
        Private Sub menuToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuToolbar.Click
            If menuToolbar.Checked = True Then
                menuToolbar.Checked = False
                ToolBar1.Visible = False
            Else
                menuToolbar.Checked = True
                ToolBar1.Visible = True
            End If
        End Sub
#End Region

#Region " Help Update "
        ''' <summary>
        ''' The result of Start is ignored, so a missing updater gives no message.
        ''' </summary>
        Private Sub menuHelpUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpUpdate.Click
            ' The updater is taken from the application folder. The quotes
            ' keep an executable path with spaces as one argument.
            ChildProcess.Start(ApplicationDir & "EzUpdate.exe", "/C /PROG=EzTrends /APP=""EzTrends"" /IDIR=""" + Application.ExecutablePath + """", Nothing)
        End Sub
#End Region

#Region " mnuHelpAutoUpdate "
        ''' <summary>
        ''' The preference is written to disk as soon as it is toggled.
        ''' </summary>
        Private Sub mnuHelpAutoUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAutoUpdate.Click

            mnuHelpAutoUpdate.Checked = Not mnuHelpAutoUpdate.Checked
            EZP.Prefs.AutoUpdate = mnuHelpAutoUpdate.Checked
            EZP.Save()
        End Sub

#End Region


#Region " mnuDataExport"

        ''' <summary>
        ''' The default name uses the first flight ID, and an empty saved folder falls back to
        ''' DataFolderDir. Cancel returns before anything is saved. Any exception, including one
        ''' raised while writing, shows the same short message.
        ''' </summary>
        Private Sub mnuDataExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDataExport.Click
            Try
                Dim fDialog As New SaveFileDialog()
                fDialog.DefaultExt = "csv"
                fDialog.AddExtension = True
                fDialog.Filter = "CSV files (*.csv)|*.csv"
                fDialog.FilterIndex = 1
                fDialog.OverwritePrompt = True
                fDialog.Title = "Export Data to CSV"
                fDialog.FileName = "Flt" & FltID(0) & ".csv"

                If EZP.Prefs.ExportDir.Length = 0 Then
                    EZP.Prefs.ExportDir = DataFolderDir
                End If
                fDialog.InitialDirectory = EZP.Prefs.ExportDir

                fDialog.RestoreDirectory = True

                If fDialog.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                    Return
                End If
                ' The stored folder is the folder of the chosen path: C:\Data\Flt12.csv stores C:\Data.
                EZP.Prefs.ExportDir = Path.GetDirectoryName(fDialog.FileName)
                EZP.Save()
                SaveCSVFile(fDialog.FileName)
                MessageBox.Show("Flight data exported to '" & fDialog.FileName & "'", "Export Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch excp As Exception
                MessageBox.Show("Could not export to CSV", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End Sub

        ''' <summary>
        ''' Writes the header texts, then each grid row, joined by commas with no quoting or
        ''' escaping. A 3-column grid with headers A, B, C and one row 1, 2, 3 gives the lines
        ''' "A,B,C" and "1,2,3". FreeFile supplies an unused file number, Finally closes it on
        ''' failure, and the exception passes up to mnuDataExport_Click.
        ''' </summary>
        Private Sub SaveCSVFile(ByVal fileName As String)
            Dim filenum As Integer
            Dim i As Integer
            Dim j As Integer
            Dim str As String
            Dim colomnCount As Integer = RawData1.dgvCsvsheet.Columns.Count
            Dim rowCount As Integer = RawData1.dgvCsvsheet.Rows.Count
            filenum = FreeFile()
            FileOpen(filenum, fileName, OpenMode.Output, OpenAccess.Write)
            Try
            str = ""
            For i = 0 To colomnCount - 1
                If i = colomnCount - 1 Then
                    str = str & RawData1.dgvCsvsheet.Columns(i).HeaderText
                Else
                    str = str & RawData1.dgvCsvsheet.Columns(i).HeaderText & ","
                End If
            Next
            PrintLine(filenum, str)
            For j = 0 To rowCount - 1
                str = ""
                For i = 0 To colomnCount - 1
                    If i = colomnCount - 1 Then
                        str = str + RawData1.dgvCsvsheet.Rows(j).Cells(i).Value
                    Else
                        str = str + (RawData1.dgvCsvsheet.Rows(j).Cells(i).Value & ",")
                    End If

                Next
                PrintLine(filenum, str)
            Next

            Finally
                FileClose(filenum)
            End Try
        End Sub

#End Region


#Region " mnuLFData"
        ''' <summary>
        ''' Turbine data (Cyl_Num 0) and multiple loaded flights are refused before anything is
        ''' created. The window is built once; if InitPlot reports failure the reference is dropped,
        ''' so the next click tries again. A window that already exists is just shown again, filling
        ''' the MDI client area.
        ''' </summary>
        Private Sub mnuLFData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLFData.Click
            If RawData1.Cyl_Num = 0 Then
                MessageBox.Show("This is the turbine data. No""Lean Find"" analysis.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If FltTime.Length > 1 Then
                MessageBox.Show("Lean Find Analysis currently only supports one flight at a time", "Sorry", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            If LF_Graph1 Is Nothing Then
                LF_Graph1 = New frmLFData()

                Dim success As Boolean = LF_Graph1.InitPlot()
                If success = False Then
                    LF_Graph1 = Nothing
                    Return
                End If
            End If

            With LF_Graph1
                .MdiParent = MainForm
                .WindowState = FormWindowState.Maximized
                .StartPosition = FormStartPosition.Manual
                .Left = 0
                .Top = 0
                .Width = MainForm.ClientSize.Width
                .Height = MainForm.ClientSize.Height

                .Show()
            End With

        End Sub

        ''' <summary>
        ''' Clearing the reference makes the next Lean Find click build a new window and keeps
        ''' StartAction from closing a form that is gone.
        ''' </summary>
        Private Sub LF_Graph_Close() Handles LF_Graph1.LFGraph_Close
            LF_Graph1 = Nothing
        End Sub
#End Region

#Region " Compact Database "

        ''' <summary>
        ''' The database compaction itself happens in CompactDataBase.
        ''' </summary>
        Private Sub menuCompact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCompact.Click
            CompactDataBase()
        End Sub
#End Region

    End Class

End Namespace
