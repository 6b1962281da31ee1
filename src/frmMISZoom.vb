''' <summary>
''' Shows an MIS data table as an enlarged chart and lets the user export it as a PNG. A caller sets
''' LoadByTag and DataTable before the form loads, because the Load handler reads both only once to
''' choose a chart. The tags M3, M4, O3, O4, T3 and T4 go to the line chart ucLine with a hand-set Y
''' range, and any other tag binds the table to ucMIS. The export button repeats the same tag test
''' to pick which chart's image to save, then opens the saved file through the shell. Exceptions in
''' the handlers are shown in a message box rather than passed on.
''' </summary>
Public Class frmMISZoom
    Implements IMaster

#Region "Initialization"
    Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Chart-selection tag. When it is left unset it matches none of the line-chart tags, so the
    ''' table goes to ucMIS.
    ''' </summary>
    Dim ws_Tag As String
    ''' <summary>
    ''' Starts as an empty table, so a line-chart tag with no table set ends in the empty-chart
    ''' text.
    ''' </summary>
    Dim odt_MIS As New DataTable

#End Region

#Region " Property Procedure"
    Public Property LoadByTag() As String
        Get
            Return ws_Tag
        End Get
        Set(ByVal Value As String)
            ws_Tag = Value
        End Set
    End Property
    ''' <summary>
    ''' Replaces the whole table. It must be set before Load, since binding happens only there.
    ''' </summary>
    Public Property DataTable() As DataTable
        Get
            Return odt_MIS
        End Get
        Set(ByVal Value As DataTable)
            odt_MIS = Value
        End Set
    End Property
#End Region

#Region "Generic Methods"
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
#End Region

#Region "Event Triggers"
    Private Sub frmMISZoom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' The 3-tags need a Count column and the 4-tags a Value column, because the Compute
            ' calls below aggregate those column names.
            If ws_Tag = "M3" Or ws_Tag = "M4" Or ws_Tag = "O3" Or ws_Tag = "O4" Or ws_Tag = "T3" Or ws_Tag = "T4" Then
                If odt_MIS.Rows.Count > 0 Then
                    ucLine.Visible = True
                    ucLine.DataSource = odt_MIS
                    ucLine.DataBind()
                    ' A custom range type makes the chart use the RangeMin and RangeMax set below
                    ' instead of working out its own.
                    ucLine.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                    If ws_Tag = "M3" Or ws_Tag = "O3" Or ws_Tag = "T3" Then
                        ' With one row the minimum equals the maximum, so the range is widened
                        ' around that value: a Count of 40 gives a Y axis from 20 to 80.
                        If odt_MIS.Rows.Count = 1 Then
                            ucLine.Axis.Y.RangeMin = (odt_MIS.Compute("MIN(Count)", "")) / 2
                            ucLine.Axis.Y.RangeMax = (odt_MIS.Compute("Max(Count)", "")) * 2
                        Else
                            ' If every row holds the same count, the axis starts at 0 to avoid a
                            ' zero-height range: counts 5, 5, 5 give 0 to 5, while 3, 7, 9 give 3
                            ' to 9.
                            If odt_MIS.Compute("MIN(Count)", "") <> odt_MIS.Compute("MAX(Count)", "") Then
                                ucLine.Axis.Y.RangeMin = odt_MIS.Compute("MIN(Count)", "")
                            Else
                                ucLine.Axis.Y.RangeMin = 0
                            End If
                            ucLine.Axis.Y.RangeMax = odt_MIS.Compute("Max(Count)", "")
                        End If
                    ElseIf ws_Tag = "M4" Or ws_Tag = "O4" Or ws_Tag = "T4" Then
                        If odt_MIS.Rows.Count = 1 Then
                            ucLine.Axis.Y.RangeMin = (odt_MIS.Compute("MIN(Value)", "")) / 2
                            ucLine.Axis.Y.RangeMax = (odt_MIS.Compute("Max(Value)", "")) * 2

                        Else
                            If odt_MIS.Compute("MIN(Value)", "") <> odt_MIS.Compute("MAX(Value)", "") Then
                                ucLine.Axis.Y.RangeMin = odt_MIS.Compute("MIN(Value)", "")
                            Else
                                ucLine.Axis.Y.RangeMin = 0
                            End If
                            ucLine.Axis.Y.RangeMax = odt_MIS.Compute("Max(Value)", "")
                        End If
                        ' The tick interval aims at about ten ticks across the range. Values 12 to
                        ' 257 give a span of 245, and 24.5 rounds to 24, since Math.Round rounds
                        ' halves to even by default. Spans under 5 round to 0 and are raised to 1,
                        ' which keeps the interval positive.
                        Dim div As Long
                        div = Math.Round(ucLine.Axis.Y.RangeMax - ucLine.Axis.Y.RangeMin, 0)
                        div = Math.Round(div / 10, 0)
                        If div < 1 Then div = 1
                        ucLine.Axis.Y.TickmarkInterval = div
                    End If
                    ucLine.Data.SwapRowsAndColumns = True
                    ucLine.Axis.X.ScrollScale.Visible = True
                Else
                    ' With no rows the chart is unbound, so EmptyChartText is shown in place of a
                    ' plot.
                    ucLine.DataSource = Nothing
                    ucLine.EmptyChartText = "Data not available"
                End If
            Else
                ' For any other tag the table goes to ucMIS, whose InvalidDataReceived handler
                ' supplies the message when the data can't be drawn.
                ucMIS.DataSource = odt_MIS
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub ucMIS_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucMIS.InvalidDataReceived
        Try
            ' Replaces the invalid-data message with a centred grey label. Turning off best fit
            ' keeps the 12-point bold font at its set size.
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub ucLine_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs)
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    Private Sub tsbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExport.Click
        Try
            sfd_MIS.Filter = "PNG (*.png)|*.png"
            If sfd_MIS.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim chatImage As Bitmap
                ' This repeats the tag test from Load, so the exported image comes from the chart
                ' that was displayed.
                If ws_Tag = "M3" Or ws_Tag = "M4" Or ws_Tag = "O3" Or ws_Tag = "O4" Or ws_Tag = "T3" Or ws_Tag = "T4" Then
                    chatImage = ucLine.Image.Clone
                Else
                    chatImage = ucMIS.Image.Clone
                End If
                ' White turns transparent in the saved PNG, which drops the chart's white
                ' background.
                chatImage.MakeTransparent(Color.White)
                chatImage.Save(sfd_MIS.FileName, Imaging.ImageFormat.Png)
                chatImage.Dispose()
                MsgBox("MIS Save Sucessfully! FileName : - " & sfd_MIS.FileName, MsgBoxStyle.Information, "EQMS")
                ' The file is opened only after a successful save, because an exception in Save
                ' jumps straight to the catch.
                Call wp_openimage(sfd_MIS.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

#End Region

#Region "user Defind Function"
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            tsMIS.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the file in the program associated with its type, maximized. Shell execute is what
    ''' allows a document rather than an executable to be started.
    ''' </summary>
    Private Sub wp_openimage(ByVal [File] As String)
        Try
            Dim p As System.Diagnostics.Process = New System.Diagnostics.Process
            Dim s As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
            s.FileName = [File]
            s.UseShellExecute = True
            s.WindowStyle = ProcessWindowStyle.Maximized
            p.StartInfo = s
            System.Diagnostics.Process.Start(s)
            p.Dispose()
            s = Nothing
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub
#End Region

End Class
