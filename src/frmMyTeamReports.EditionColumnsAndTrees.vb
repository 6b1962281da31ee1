' Builds the tvReports tree of report choices and hides grid columns in ultragrdReports that the
' current edition does not show for a chosen report. Three builders each add a root "EQMS" node
' with Tag 0: one for personal reports, one for team reports and one reduced set. Each builder
' gives every node a numeric Tag; leaves carry report numbers, and grouping nodes carry 0, 1, 9 or
' values such as 1001 and 3001. wp_SetControlEdition takes such a report number and uses the
' shared lg_Edition value to hide columns in band 0, so the grid must already hold that report's
' columns when it runs. Each method catches its own exceptions and shows them in a critical
' message box titled "EQMS" instead of passing them up.
Imports System.Data.SqlClient
Imports EQMS.BasCommon
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing


Partial Public Class frmMyTeamReports
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Hides report-specific columns for editions 1, 6 and 2 only. Any other edition, or a report
    ''' number with no Case under the current edition, leaves every column untouched. The method
    ''' only ever sets Hidden to True and never sets it back to False.
    ''' </summary>
    Private Sub wp_SetControlEdition(ByVal i As Integer)
        Try
            ' lg_Edition selects the rule set. The numbers in the inner Case lists are the same
            ' numbers the tree builders below give as Tag to report leaves, for instance 2 for the
            ' personal enquiry list and 10 for the team enquiry list.
            Select Case lg_Edition
                ' Editions 1 and 6 share one set of rules. Example: with lg_Edition = 6 and i = 3,
                ' only Region is hidden; with i = 17 nothing is hidden, because 17 has no Case
                ' here.
                Case 1, 6
                    Select Case i
                        ' Enquiry list: hides thirteen columns, the widest set in this method,
                        ' including the three Next Followup columns and Remind On.
                        Case 2
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Web Site").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Type").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Reffered By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Remarks").Hidden = True
                        Case 3
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                        ' Cases 4 and 23 hide the same eleven columns: the six payment columns,
                        ' Incentive, Enquiry Time, Reason, Region and Referred By.
                        Case 4
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque No").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Remarks").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                        Case 5
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                        Case 8
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                        Case 23
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque No").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Remarks").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    End Select
                ' Edition 2 hides fewer columns than editions 1 and 6, and it also has rules for
                ' the team report numbers 10, 12, 13, 18 and 26. Example: i = 10 hides six
                ' columns, the same as i = 2 except that Enquiry Time stays visible.
                Case 2
                    Select Case i
                        Case 2
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Web Site").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Reffered By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Type").Hidden = True
                        ' Pending followups, 17 for personal and 18 for team, hide the same seven
                        ' columns as the enquiry list in case 2.
                        Case 17
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Web Site").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Reffered By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Type").Hidden = True
                        Case 18
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Web Site").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Reffered By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Type").Hidden = True
                        ' Cases 4, 23 and 26 hide the same eight columns: Enquiry Time, the six
                        ' payment columns and Referred By. Unlike editions 1 and 6, Incentive,
                        ' Reason and Region stay visible.
                        Case 4
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque No").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Remarks").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                        Case 5
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                        Case 10
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Web Site").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Reffered By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Type").Hidden = True
                        ' The team status list hides the payment columns and Referred By as case 4
                        ' does, but uses the column key "Time" where case 4 uses "Enquiry Time".
                        Case 12
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque No").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Remarks").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                        ' Booked product-wise reports, 5 for personal and 13 for team, hide only
                        ' Referred By in this edition.
                        Case 13
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                        Case 23
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque No").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Remarks").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                        Case 26
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Enquiry Time").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque No").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Remarks").Hidden = True
                            ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    End Select
            End Select


        Catch ex As Exception
            ' Once the message is shown the method returns. Columns hidden before the exception
            ' stay hidden, and the rest of that case is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, the tool strip and the grid's background.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            ' gc_BackColor is read at call time, so the colours follow whatever value it holds
            ' when this method runs.
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
            ultragrdReports.DisplayLayout.Appearance.BackColor = gc_BackColor
            ' BackColor2 is the appearance's second colour; it shows as white at the far end of a
            ' gradient when the grid appearance uses a gradient style.
            ultragrdReports.DisplayLayout.Appearance.BackColor2 = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the full personal report tree under a new root. The root is appended to tvReports and
    ''' nothing already there is removed, so a second call yields a second "EQMS" root.
    ''' </summary>
    Private Sub wp_CreateMyReport()
        Try

            ' No New is needed, because each of these is assigned from Nodes.Add, which returns
            ' the node it creates.
            Dim nodMainQuoteMenu, nodQuoteListMenu, nodQuoteProductWiseMenu, nodStatusListMenu, _
            nodBookedList, nodStatusProductWiseMenu, nodFollowupListMenu, nodFollowupPendingMenu As TreeNode

            'Main Node Created()
            Dim nodMain As TreeNode = tvReports.Nodes.Add("Main")
            ' Nodes.Add(String) uses its argument as the node text, so setting Text here replaces
            ' "Main" with the caption that is shown.
            nodMain.Text = "EQMS"
            ' Tag 0 marks the root. In this tree, grouping nodes use 1 or values such as 1001 and
            ' 3001, which keeps them apart from the report numbers on the leaves.
            nodMain.Tag = 0

            'Enquiry Node Created
            Dim nodEnqMenu As TreeNode = nodMain.Nodes.Add("Enquiry")
            nodEnqMenu.Text = "Enquiry"
            nodEnqMenu.Tag = 1

            'Enquiry List Node Created
            Dim nodEnqListMenu As New TreeNode
            nodEnqListMenu = nodEnqMenu.Nodes.Add("List")
            nodEnqListMenu.Text = "List"
            ' 2 is the enquiry list report. Editions 1 and 6 hide thirteen columns for it, and
            ' edition 2 hides seven.
            nodEnqListMenu.Tag = 2

            'Enquiry ProductWise
            Dim nodEnqProductwiseMenu As New TreeNode
            nodEnqProductwiseMenu = nodEnqMenu.Nodes.Add("ProductWise")
            nodEnqProductwiseMenu.Text = "Product Wise"
            ' 8 is the enquiry product-wise report. Editions 1 and 6 hide only Region for it, and
            ' edition 2 has no rule for it.
            nodEnqProductwiseMenu.Tag = 8

            'FollowupNode
            Dim nodFollowupMenu As New TreeNode
            nodFollowupMenu = nodMain.Nodes.Add("Followup")
            nodFollowupMenu.Text = "Followup"
            ' Here the Followup group is 1001, while wp_CreateBasicMyReport gives 1001 to its
            ' Enquiry group. A group tag therefore means different things in the two trees, though
            ' the leaf numbers match.
            nodFollowupMenu.Tag = 1001

            'Followup List Node Created
            nodFollowupListMenu = nodFollowupMenu.Nodes.Add("List")
            nodFollowupListMenu.Text = "List"
            ' 3 is the followup list. Editions 1 and 6 hide Region for it, and edition 2 hides
            ' nothing.
            nodFollowupListMenu.Tag = 3

            nodFollowupPendingMenu = nodFollowupMenu.Nodes.Add("Pending")
            nodFollowupPendingMenu.Text = "Pending"
            ' 17 is the pending-followup report; the reduced tree built by wp_CreateBasicMyReport
            ' has no such leaf.
            nodFollowupPendingMenu.Tag = 17
            'Followup DMS - Attachment

            If lg_LicenseType = 3 Or lg_Edition = 4 Or lg_Edition = 3 Or lg_Edition = 7 Then
                If DMSEnable = True Then
                    Dim nodFollowupAttachmentMenu As New TreeNode
                    nodFollowupAttachmentMenu = nodFollowupMenu.Nodes.Add("Attachment")
                    nodFollowupAttachmentMenu.Text = "Attachment"
                    nodFollowupAttachmentMenu.Tag = 6
                End If

                If FTPEnable = True Then
                    Dim nodFollowupAttachmentSMenu As New TreeNode
                    nodFollowupAttachmentSMenu = nodFollowupMenu.Nodes.Add("FTP")
                    nodFollowupAttachmentSMenu.Text = "Attachment(S)"
                    nodFollowupAttachmentSMenu.Tag = 21
                End If

                If LinkEnable = True Then
                    'Followup Link 
                    Dim nodFollowupLinkMenu As New TreeNode
                    nodFollowupLinkMenu = nodFollowupMenu.Nodes.Add("Link")
                    nodFollowupLinkMenu.Text = "Link"
                    nodFollowupLinkMenu.Tag = 7
                End If


            End If

            ' Quotation nodes are added only for editions 2, 3, 4 and 7. Editions 1 and 6, and any
            ' other value, get no Quotation branch.
            Select Case lg_Edition
                Case 2, 3, 4, 7
                    'Quotation Node
                    nodMainQuoteMenu = nodMain.Nodes.Add("Quotation")
                    nodMainQuoteMenu.Text = "Quotation"
                    nodMainQuoteMenu.Tag = 2001

                    nodQuoteListMenu = nodMainQuoteMenu.Nodes.Add("QuotationList")
                    nodQuoteListMenu.Text = "List"
                    ' Neither 19 nor 22 has a Case in wp_SetControlEdition, so quotation reports
                    ' keep every column the grid shows.
                    nodQuoteListMenu.Tag = 19

                    nodQuoteProductWiseMenu = nodMainQuoteMenu.Nodes.Add("QuotationProduct")
                    nodQuoteProductWiseMenu.Text = "Product Wise"
                    nodQuoteProductWiseMenu.Tag = 22

            End Select

            'Status
            Dim nodStatusBookedmenu As New TreeNode
            ' Status is added after Quotation. The root's children therefore read Enquiry,
            ' Followup, Quotation, Status, because a TreeView lists children in the order they
            ' were added unless it is sorted.
            nodStatusBookedmenu = nodMain.Nodes.Add("Status")
            nodStatusBookedmenu.Text = "Status"
            nodStatusBookedmenu.Tag = 3001

            'Status List
            nodStatusListMenu = nodStatusBookedmenu.Nodes.Add("List")
            nodStatusListMenu.Text = "List"
            ' Report 4 is the status list. Editions 1 and 6 hide eleven columns for it, and
            ' edition 2 hides eight.
            nodStatusListMenu.Tag = 4


            'Status Booked ProductWise
            Dim nodStatusBookedProductWiseMenu As New TreeNode
            nodStatusBookedProductWiseMenu = nodStatusBookedmenu.Nodes.Add("StatusBooked")
            nodStatusBookedProductWiseMenu.Text = "Booked"
            ' Booked is a grouping node, 4001, that holds the booked list (23) and booked product
            ' wise (5).
            nodStatusBookedProductWiseMenu.Tag = 4001

            'Status List
            nodBookedList = nodStatusBookedProductWiseMenu.Nodes.Add("BookedList")
            nodBookedList.Text = "List"
            nodBookedList.Tag = 23

            'Status Ready ProductWise
            nodStatusProductWiseMenu = nodStatusBookedProductWiseMenu.Nodes.Add("ProductWise")
            nodStatusProductWiseMenu.Text = "Product Wise"
            nodStatusProductWiseMenu.Tag = 5

        Catch ex As Exception
            ' A failure part way leaves the nodes added so far in the tree, without the branches
            ' that follow.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the team report tree. It has the same shape as wp_CreateMyReport, but sits under an
    ''' extra "Team" node with Tag 9 and uses its own leaf numbers. Each team leaf mirrors a
    ''' personal one: 2 becomes 10, 8 becomes 16, 3 becomes 11, 17 becomes 18, 6 becomes 14, 21
    ''' becomes 24, 7 becomes 15, 19 becomes 20, 22 becomes 25, 4 becomes 12, 23 becomes 26, and 5
    ''' becomes 13.
    ''' </summary>
    Private Sub wp_CreateTeamReport()
        Try
            Dim nodTeamEnquiryListMenu, nodTeamEnquiryMenu, nodTeamFollowupMenu, nodTeamFollowupListMenu As TreeNode
            Dim nodTeamStatus As TreeNode
            Dim nodTeamStatusListMenu As TreeNode
            Dim nodTeamEnquiryProductwiseMenu As TreeNode
            Dim nodTeamFollowupPendingMenu As TreeNode
            Dim nodTeamBookedmenu As TreeNode
            Dim nodTeamBookedList As TreeNode
            Dim nodTeamBookedProductWiseMenu As TreeNode

            ' This root is appended at the top level of tvReports beside any existing nodes, with
            ' the same "EQMS" text and Tag 0 as the personal root.
            Dim nodTeamMainMenu As TreeNode = tvReports.Nodes.Add("Main")
            nodTeamMainMenu.Text = "EQMS"
            nodTeamMainMenu.Tag = 0


            Dim nodTeamReport As New TreeNode
            nodTeamReport = nodTeamMainMenu.Nodes.Add("MyTeam")
            nodTeamReport.Text = "Team"
            nodTeamReport.Tag = 9

            'Enquiry Menu
            nodTeamEnquiryMenu = nodTeamReport.Nodes.Add("Enquiry")
            nodTeamEnquiryMenu.Text = "Enquiry"
            ' Group tags here run from 1001 to 5001 and differ from the personal tree's. For
            ' example, 2001 is Followup here but Quotation in wp_CreateMyReport, and 3001 is
            ' Quotation here but Status there.
            nodTeamEnquiryMenu.Tag = 1001

            'Enquiry List
            nodTeamEnquiryListMenu = nodTeamEnquiryMenu.Nodes.Add("List")
            nodTeamEnquiryListMenu.Text = "List"
            nodTeamEnquiryListMenu.Tag = 10

            'Enquiry ProductWise
            nodTeamEnquiryProductwiseMenu = nodTeamEnquiryMenu.Nodes.Add("ProductWise")
            nodTeamEnquiryProductwiseMenu.Text = "Product Wise"
            nodTeamEnquiryProductwiseMenu.Tag = 16

            'Followup Menu
            nodTeamFollowupMenu = nodTeamReport.Nodes.Add("Followup")
            nodTeamFollowupMenu.Text = "Followup"
            nodTeamFollowupMenu.Tag = 2001

            'Followup List
            nodTeamFollowupListMenu = nodTeamFollowupMenu.Nodes.Add("List")
            nodTeamFollowupListMenu.Text = "List"
            nodTeamFollowupListMenu.Tag = 11

            nodTeamFollowupPendingMenu = nodTeamFollowupMenu.Nodes.Add("Pending")
            nodTeamFollowupPendingMenu.Text = "Pending"
            ' 18 is the team pending report. Under edition 2 it hides the same seven columns as 17
            ' does.
            nodTeamFollowupPendingMenu.Tag = 18
            'Followup DMS - Attachment

            If lg_LicenseType = 3 Or lg_Edition = 4 Or lg_Edition = 3 Or lg_Edition = 7 Then
                If DMSEnable = True Then
                    Dim nodTeamFollowupAttachmentMenu As New TreeNode
                    nodTeamFollowupAttachmentMenu = nodTeamFollowupMenu.Nodes.Add("Attachment")
                    nodTeamFollowupAttachmentMenu.Text = "Attachment"
                    nodTeamFollowupAttachmentMenu.Tag = 14
                End If
                If FTPEnable = True Then
                    Dim nodTeamFollowupAttachmentSMenu As New TreeNode
                    nodTeamFollowupAttachmentSMenu = nodTeamFollowupMenu.Nodes.Add("Attachment(S)")
                    nodTeamFollowupAttachmentSMenu.Text = "Attachment(S)"
                    nodTeamFollowupAttachmentSMenu.Tag = 24
                End If

                If LinkEnable = True Then
                    'Followup Link 
                    Dim nodTeamFollowupLinkMenu As New TreeNode
                    nodTeamFollowupLinkMenu = nodTeamFollowupMenu.Nodes.Add("Link")
                    nodTeamFollowupLinkMenu.Text = "Link"
                    nodTeamFollowupLinkMenu.Tag = 15
                End If

            End If

            ' The team Quotation branch follows the same edition rule as the personal one and
            ' gives its leaves 20 and 25, which wp_SetControlEdition does not handle.
            Select Case lg_Edition
                Case 2, 3, 4, 7
                    'Quotation Node
                    Dim nodTeamMainQuoteMenu, nodTeamQuoteListMenu, nodTeamQuoteProductWiseMenu As TreeNode
                    ' The text "Enquiry Quotation" given to Add is replaced by "Quotation" on the
                    ' next line, so only "Quotation" is shown.
                    nodTeamMainQuoteMenu = nodTeamReport.Nodes.Add("Enquiry Quotation")
                    nodTeamMainQuoteMenu.Text = "Quotation"
                    nodTeamMainQuoteMenu.Tag = 3001

                    nodTeamQuoteListMenu = nodTeamMainQuoteMenu.Nodes.Add("QuotationList")
                    nodTeamQuoteListMenu.Text = "List"
                    nodTeamQuoteListMenu.Tag = 20

                    nodTeamQuoteProductWiseMenu = nodTeamMainQuoteMenu.Nodes.Add("QuotationProductWise")
                    nodTeamQuoteProductWiseMenu.Text = "Product Wise"
                    nodTeamQuoteProductWiseMenu.Tag = 25
            End Select

            'Status
            nodTeamStatus = nodTeamReport.Nodes.Add("Status")
            nodTeamStatus.Text = "Status"
            nodTeamStatus.Tag = 4001

            'Status list
            nodTeamStatusListMenu = nodTeamStatus.Nodes.Add("List")
            nodTeamStatusListMenu.Text = "List"
            nodTeamStatusListMenu.Tag = 12

            'Status Booked ProductWise
            nodTeamBookedmenu = nodTeamStatus.Nodes.Add("Booked")
            nodTeamBookedmenu.Text = "Booked"
            nodTeamBookedmenu.Tag = 5001

            'Status list
            nodTeamBookedList = nodTeamBookedmenu.Nodes.Add("List")
            nodTeamBookedList.Text = "List"
            nodTeamBookedList.Tag = 26

            'Status Ready ProductWise
            nodTeamBookedProductWiseMenu = nodTeamBookedmenu.Nodes.Add("ProductWise")
            nodTeamBookedProductWiseMenu.Text = "Product Wise"
            ' 13 is the team booked product-wise report; edition 2 hides only Referred By for it.
            nodTeamBookedProductWiseMenu.Tag = 13

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a reduced tree with only Enquiry, Followup and Status. It never reads lg_Edition, the
    ''' license type or the DMS, FTP and Link flags, so no Quotation, Pending or attachment leaves
    ''' appear. Leaf numbers match the full personal tree (2, 8, 3, 4, 23, 5), but the Enquiry and
    ''' Followup groups are 1001 and 2001, where the full tree uses 1 and 1001.
    ''' </summary>
    Private Sub wp_CreateBasicMyReport()
        Try
            'BASIC PACKAGE....................
            'Main Node Created(Only Enquiry & Followup)
            Dim nodMain As TreeNode = tvReports.Nodes.Add("Main")
            nodMain.Text = "EQMS"
            nodMain.Tag = 0

            'Enquiry Node Created
            Dim nodEnqMenu As New TreeNode
            ' The Enquiry group here is 1001, which is the Followup group's tag in
            ' wp_CreateMyReport.
            nodEnqMenu = nodMain.Nodes.Add("Enquiry")
            nodEnqMenu.Text = "Enquiry"
            nodEnqMenu.Tag = 1001

            'Enquiry List Node Created
            Dim nodEnqListMenu As New TreeNode
            nodEnqListMenu = nodEnqMenu.Nodes.Add("List")
            nodEnqListMenu.Text = "List"
            nodEnqListMenu.Tag = 2

            'Enquiry ProductWise
            Dim nodEnqProductwiseMenu As New TreeNode
            nodEnqProductwiseMenu = nodEnqMenu.Nodes.Add("ProductWise")
            nodEnqProductwiseMenu.Text = "Product Wise"
            nodEnqProductwiseMenu.Tag = 8


            'FollowupNode
            Dim nodFollowupMenu As New TreeNode
            nodFollowupMenu = nodMain.Nodes.Add("Followup")
            nodFollowupMenu.Text = "Followup"
            nodFollowupMenu.Tag = 2001

            'Followup List Node Created
            Dim nodFollowupListMenu As New TreeNode
            nodFollowupListMenu = nodFollowupMenu.Nodes.Add("List")
            nodFollowupListMenu.Text = "List"
            ' Here the followup group holds only this list leaf, so reports 17, 6, 21 and 7 cannot
            ' be chosen from this tree.
            nodFollowupListMenu.Tag = 3

            'Status
            Dim nodStatusBookedmenu As New TreeNode
            nodStatusBookedmenu = nodMain.Nodes.Add("Status")
            nodStatusBookedmenu.Text = "Status"
            nodStatusBookedmenu.Tag = 3001

            'Status List
            Dim nodStatusListMenu As New TreeNode
            nodStatusListMenu = nodStatusBookedmenu.Nodes.Add("List")
            nodStatusListMenu.Text = "List"
            nodStatusListMenu.Tag = 4

            'Status Booked ProductWise
            Dim nodStatusBookedProductWiseMenu As New TreeNode
            nodStatusBookedProductWiseMenu = nodStatusBookedmenu.Nodes.Add("StatusBooked")
            nodStatusBookedProductWiseMenu.Text = "Booked"
            nodStatusBookedProductWiseMenu.Tag = 4001


            Dim nodBookedList As New TreeNode
            nodBookedList = nodStatusBookedProductWiseMenu.Nodes.Add("BookedList")
            nodBookedList.Text = "List"
            ' The booked list keeps number 23 as in the full tree, so wp_SetControlEdition hides
            ' the same columns for it whichever builder made the tree.
            nodBookedList.Tag = 23

            'Status Ready ProductWise
            Dim nodStatusProductWiseMenu As New TreeNode
            nodStatusProductWiseMenu = nodStatusBookedProductWiseMenu.Nodes.Add("ProductWise")
            nodStatusProductWiseMenu.Text = "Product Wise"
            nodStatusProductWiseMenu.Tag = 5

        Catch ex As Exception
            ' As in the other builders, nodes added before an exception stay in tvReports after
            ' the message is shown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


End Class
