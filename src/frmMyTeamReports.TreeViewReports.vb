' Builds the report navigation tree in tvReports in one of three layouts, and handles export
' rights and opening exported files for the form. Each layout has a root labelled "EQMS" with Tag
' 0, and each report node carries a numeric Tag. The same report gets different Tags in different
' layouts, so code reading a node's Tag must know which builder ran. The value of lg_Edition
' decides which optional nodes appear. Builders append to tvReports without clearing it, so
' calling a builder twice, or calling more than one, leaves several "EQMS" roots.
Option Explicit On

Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.IO


Partial Public Class frmMyTeamReports
    Inherits System.Windows.Forms.Form

#Region "Properties"

    ''' <summary>
    ''' Reads and writes wl_ModID directly, with no range check or side effect.
    ''' </summary>
    Public Property LoadMyReport() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal Value As Long)
            wl_ModID = Value
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Team layout: EQMS (0) &gt; MyTeam (9) &gt; report nodes tagged 10–16, 18 and 20. With
    ''' lg_Edition = 3, MyTeam gets eight children: Enquiry 10, Followup 11, Pending 18, Status 12,
    ''' Product Closure 13, Attachment 14, Product Enquiry 16 and Quotation 20. With lg_Edition = 1,
    ''' Link 15 takes Attachment's place and there is no Quotation, which leaves seven children.
    ''' </summary>
    Private Sub wp_CreateTreeViewReports()

        Try

            ''Creates treeview
            ''main
            ''|_MyTeam
            ''   |_Enquiry
            ''   |_FollowUp
            ''   |_Status
            ''   |_Attachment
            ''   |_Link

            'Main
            Dim objnode As TreeNode
            ' Nodes.Add(String) sets only the node's Text, and the next line overwrites it. The
            ' node gets no Name key, so a lookup by "Main" through the collection's key methods
            ' finds nothing.
            objnode = tvReports.Nodes.Add("Main")
            objnode.Text = "EQMS"
            objnode.Tag = 0

            'MyTeam
            Dim objchildnode As New TreeNode
            objchildnode = objnode.Nodes.Add("MyTeam")
            objchildnode.Text = "MyTeam"
            objchildnode.Tag = 9

            'Enquiry
            Dim objChildNodeEnquiry As New TreeNode
            objChildNodeEnquiry = objchildnode.Nodes.Add("Enquiry")
            objChildNodeEnquiry.Text = "Enquiry"
            objChildNodeEnquiry.Tag = 10

            'Follow UP
            Dim objChildNodeFollowUp As New TreeNode
            objChildNodeFollowUp = objchildnode.Nodes.Add("Followup")
            objChildNodeFollowUp.Text = "Followup"
            objChildNodeFollowUp.Tag = 11


            ' Pending is tagged 18 here, but the same report is tagged 17 in wp_CreateTVMyReport.
            Dim objChildNodePending As New TreeNode
            objChildNodePending = objchildnode.Nodes.Add("Pending")
            objChildNodePending.Text = "Pending For Followup"
            objChildNodePending.Tag = 18


            'Status
            Dim objChildNodeStatus As New TreeNode
            objChildNodeStatus = objchildnode.Nodes.Add("Status")
            objChildNodeStatus.Text = "Status"
            objChildNodeStatus.Tag = 12


            'Order Payment
            Dim objChildNodeProdClo As New TreeNode
            ' "Order Payment" is only the initial text; the node is shown as "Product Closure".
            objChildNodeProdClo = objchildnode.Nodes.Add("Order Payment")
            objChildNodeProdClo.Text = "Product Closure"
            objChildNodeProdClo.Tag = 13

            'Attachment 
            If lg_Edition = 4 Or lg_Edition = 3 Or lg_Edition = 7 Then
                Dim objChildNodeAttachment As New TreeNode
                objChildNodeAttachment = objchildnode.Nodes.Add("Attachment")
                objChildNodeAttachment.Text = "Attachment"
                objChildNodeAttachment.Tag = 14
            ElseIf lg_Edition = 1 Then
                Dim objChildNodeLink As New TreeNode
                objChildNodeLink = objchildnode.Nodes.Add("Link")
                objChildNodeLink.Text = "Link"
                objChildNodeLink.Tag = 15


            End If

            'Product Enquiry added 
            Dim objChildNodeProd As New TreeNode
            objChildNodeProd = objchildnode.Nodes.Add("Product Enquiry")
            objChildNodeProd.Text = "Product Enquiry"
            objChildNodeProd.Tag = 16

            'Enquiry Quotation
            Select Case lg_Edition
                ' Quotation is added for editions 2, 3, 4 and 7, so edition 1 never has it in this
                ' tree.
                Case 2, 3, 4, 7
                    Dim objChildNodeQuot As New TreeNode
                    objChildNodeQuot = objchildnode.Nodes.Add("Enquiry Quotation")
                    objChildNodeQuot.Text = "Quotation"
                    objChildNodeQuot.Tag = 20
            End Select


        Catch ex As Exception
            ' Any failure while building leaves the nodes added so far in the tree.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the given file through the shell, so the application registered for the file's
    ''' extension handles it. A missing file or missing association raises an exception, which is
    ''' shown in a message box.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)

        Try

            Dim p As New Process
            Dim pso As New ProcessStartInfo

            pso.FileName = File
            pso.UseShellExecute = True
            pso.WindowStyle = ProcessWindowStyle.Maximized 'ProcessWindowStyle.Maximized - To open the reports in a maximized state

            p.StartInfo = pso
            ' Calls the shared Process.Start with the settings object and returns without waiting
            ' for the opened application.
            Process.Start(pso)

            p.Dispose()
            pso = Nothing
            System.GC.Collect()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' When gl_ProfileID is -1 the rights check is skipped, and tsbExportToExcel keeps whatever
    ''' Enabled state it already had.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                ' bw_Export is read straight after this call, so the export button follows
                ' whatever value the field holds once wf_CheckModuleRights(26, ...) returns.
                wf_CheckModuleRights(26, bw_Export)
                ' bw_Export is Boolean, so one of the two branches always runs and the button ends
                ' up enabled exactly when bw_Export is True.
                If bw_Export = False Then
                    tsbExportToExcel.Enabled = False
                ElseIf bw_Export = True Then
                    tsbExportToExcel.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Flat layout: five report nodes sit directly under EQMS, tagged 2, 3, 4, 5 and 8. There is no
    ''' edition check, so Pending, Attachment, Link and Quotation never appear here.
    ''' </summary>
    Private Sub wp_CreateTreeViewReport_MyEdition()

        Try

            ''Creates treeview

            'Main
            Dim objnode As TreeNode
            objnode = tvReports.Nodes.Add("Main")
            objnode.Text = "EQMS"
            objnode.Tag = 0

            'Enquiry
            Dim objchildnode As New TreeNode
            ' Tag 2 here matches "Enquiry List" in wp_CreateTVMyReport, so both layouts give the
            ' same Tag for this report.
            objchildnode = objnode.Nodes.Add("EnquiryList")
            objchildnode.Text = "Enquiry List"
            objchildnode.Tag = 2

            'Follow UP
            Dim objChildNodeFollowUp As New TreeNode
            objChildNodeFollowUp = objnode.Nodes.Add("FollowUp")
            objChildNodeFollowUp.Text = "Follow Up"
            objChildNodeFollowUp.Tag = 3

            'Status
            Dim objChildNodeStatus As New TreeNode
            objChildNodeStatus = objnode.Nodes.Add("Status")
            objChildNodeStatus.Text = "Status"
            objChildNodeStatus.Tag = 4


            'Order Payment
            Dim objChildNodeProdClo As New TreeNode
            objChildNodeProdClo = objnode.Nodes.Add("Order Payment")
            objChildNodeProdClo.Text = "Product Closure"
            objChildNodeProdClo.Tag = 5

            'Product Enquiry added 
            Dim objChildNodeProd As New TreeNode
            objChildNodeProd = objnode.Nodes.Add("Product Enquiry")
            objChildNodeProd.Text = "Product Enquiry"
            objChildNodeProd.Tag = 8

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Nested layout: EQMS (0) &gt; Enquiry (1) &gt; reports. It reuses Tags 2, 3, 4, 5 and 8 from
    ''' the flat layout and adds 17, 6 and 19. With lg_Edition = 4, Enquiry gets eight children;
    ''' with lg_Edition = 1 it gets six, because this layout has no Link node.
    ''' </summary>
    Private Sub wp_CreateTVMyReport()
        'Creates treeview
        Try
            'Main
            Dim objnodeMain As TreeNode
            objnodeMain = tvReports.Nodes.Add("Main")
            objnodeMain.Text = "EQMS"
            objnodeMain.Tag = 0

            'Enquiry
            Dim objchildnodeEnquiry As New TreeNode
            objchildnodeEnquiry = objnodeMain.Nodes.Add("Enquiry")
            objchildnodeEnquiry.Text = "Enquiry"
            objchildnodeEnquiry.Tag = 1

            'EnquiryList
            Dim objChildNodeEnquiryList As New TreeNode
            objChildNodeEnquiryList = objchildnodeEnquiry.Nodes.Add("EnquiryList")
            objChildNodeEnquiryList.Text = "Enquiry List"
            objChildNodeEnquiryList.Tag = 2

            'Follow UP
            Dim objChildNodeFollowUp As New TreeNode
            objChildNodeFollowUp = objchildnodeEnquiry.Nodes.Add("FollowUp")
            objChildNodeFollowUp.Text = "Follow Up"
            objChildNodeFollowUp.Tag = 3

            'Pending for FollowUp
            Dim objChildNodePfollowUp As New TreeNode
            objChildNodePfollowUp = objchildnodeEnquiry.Nodes.Add("Pending")
            objChildNodePfollowUp.Text = "Pending For Followup"
            objChildNodePfollowUp.Tag = 17

            'Status
            Dim objChildNodeStatus As New TreeNode
            objChildNodeStatus = objchildnodeEnquiry.Nodes.Add("Status")
            objChildNodeStatus.Text = "Status"
            objChildNodeStatus.Tag = 4


            'Order Payment
            Dim objChildNodeProdClo As New TreeNode
            objChildNodeProdClo = objchildnodeEnquiry.Nodes.Add("Order Payment")
            objChildNodeProdClo.Text = "Product Closure"
            objChildNodeProdClo.Tag = 5


            'Attachment  
            If lg_Edition = 4 Or lg_Edition = 3 Or lg_Edition = 7 Then
                Dim objChildNodeAttachment As New TreeNode
                objChildNodeAttachment = objchildnodeEnquiry.Nodes.Add("Attachment")
                objChildNodeAttachment.Text = "Attachment"
                objChildNodeAttachment.Tag = 6
            End If

            'Product enquiry
            Dim objChildNodeProd As New TreeNode
            objChildNodeProd = objchildnodeEnquiry.Nodes.Add("Product Enquiry")
            objChildNodeProd.Text = "Product Enquiry"
            objChildNodeProd.Tag = 8
            'Quotation
            Select Case lg_Edition
                Case 2, 3, 4, 7
                    Dim objChildNodeQuotation As New TreeNode
                    objChildNodeQuotation = objchildnodeEnquiry.Nodes.Add("Enquiry Quotation")
                    objChildNodeQuotation.Text = "Quotation"
                    ' Quotation is tagged 19 here, but 20 in the team layout.
                    objChildNodeQuotation.Tag = 19
            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

End Class
