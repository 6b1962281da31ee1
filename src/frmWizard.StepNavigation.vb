Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction
    ''' <summary>
    ''' The one transaction object used by btnFinish_Click. No other handler here begins or commits
    ''' on it, so moving between tabs or skipping writes nothing to the database.
    ''' </summary>
    Private OTrans As New clsDataStore.Access.Transaction
    ''' <summary>
    ''' Holds the empID of each employee row inserted by the current Finish click. The team step
    ''' reads it to add those employees to the new team. It is rebuilt at the start of every Finish
    ''' click, so IDs from a rolled-back attempt are not carried over.
    ''' </summary>
    Private odt_Employee As DataTable

    ''' <summary>
    ''' Always moves to the product tab, whatever the edition. The Select Case handlers below are
    ''' the ones that vary by edition.
    ''' </summary>
    Private Sub btnNxtProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtProduct.Click

        Try
            tcWizard.SelectedTab = tpProduct
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Closes the wizard without saving. Only btnFinish_Click begins a transaction, so whatever was
    ''' typed on any tab is dropped.
    ''' </summary>
    Private Sub btnSkipTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipTeam.Click
        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try


    End Sub

    ''' <summary>
    ''' Same as the other skip buttons: closes the form and saves nothing.
    ''' </summary>
    Private Sub btnSkipProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipProduct.Click
        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnPrevTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevTeam.Click

        Try
            ' The tab depends on lg_Edition. Editions 1 and 6 are sent to tpEmployee and tpIntro
            ' respectively, and every other edition to tpTeam.
            Select Case lg_Edition

                Case 1
                    tcWizard.SelectedTab = tpEmployee
                Case 6
                    tcWizard.SelectedTab = tpIntro
                Case Else
                    tcWizard.SelectedTab = tpTeam
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnNxtRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtRegion.Click
        Try
            ' Editions 1 and 6 jump straight to tpFollowup, so they never see the region tab. Any
            ' other edition goes to tpRegion.
            Select Case lg_Edition

                Case 1
                    tcWizard.SelectedTab = tpFollowup
                Case 6
                    tcWizard.SelectedTab = tpFollowup
                Case Else
                    tcWizard.SelectedTab = tpRegion
            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try


    End Sub

    ''' <summary>
    ''' Closing here also discards every earlier tab's input, because nothing is written before
    ''' Finish.
    ''' </summary>
    Private Sub btnSkipRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipRegion.Click

        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnPrevProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevProduct.Click
        Try
            tcWizard.SelectedTab = tpProduct
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    ''' <summary>
    ''' Always goes to tpFollowup. This is the same target that editions 1 and 6 reach from
    ''' btnNxtRegion.
    ''' </summary>
    Private Sub btnNxtFollwup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtFollwup.Click

        Try

            tcWizard.SelectedTab = tpFollowup
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnSkipFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipFT.Click

        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnPrevRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevRegion.Click

        Try
            ' In editions 1 and 6 the region tab is never reached going forward, so going back
            ' lands on tpProduct. Other editions are kept on tpRegion.
            Select Case lg_Edition

                Case 1
                    tcWizard.SelectedTab = tpProduct
                Case 6
                    tcWizard.SelectedTab = tpProduct
                Case Else
                    tcWizard.SelectedTab = tpRegion
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnNxtStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtStatus.Click
        Try
            ' Editions 1 and 6 skip the status tab and go to tpFinish. Other editions go to
            ' tpStatus first.
            Select Case lg_Edition

                Case 1
                    tcWizard.SelectedTab = tpFinish
                Case 6
                    tcWizard.SelectedTab = tpFinish
                Case Else
                    tcWizard.SelectedTab = tpStatus
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try


    End Sub

    Private Sub btnSkipStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipStatus.Click


        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnPrevFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevFT.Click

        Try
            tcWizard.SelectedTab = tpFollowup
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnNxtFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtFinish.Click

        Try
            tcWizard.SelectedTab = tpFinish
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Writes everything typed in the wizard in a single transaction, in this order: employees, the
    ''' team and its members, products, then the region, follow-up type, booked, lost and cancel
    ''' lookups. Any exception rolls all of it back and leaves the form open.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Dim dblPrice As Double
        Dim x, y As Integer
        Dim lngTeamID, lngNewUserID, lngEmpID As Long
        Dim strInput As String = ""
        Dim strSQL, strName, strUser, strTeam As String
        Dim strMember() As String
        Dim strFollowupType() As String
        Dim strLost() As String
        Dim strBooked() As String
        Dim strCancel() As String
        Dim strCor(), strSp() As String
        Dim strRegion() As String
        Dim strBoxName As String
        Dim drEmp, drEmp2 As DataRow
        Try
            ' Begun before any statement, so the commit at the end (or the rollback in Catch)
            ' covers every insert and update made below.
            OTrans.BeginTransaction()
            ' Holds a single Long column, empID. Its default of 0 matches the "not found" value
            ' tested on the manager lookup.
            odt_Employee = New DataTable
            With odt_Employee
                .Columns.Add().ColumnName = "empID"
                .Columns("empID").DataType = GetType(Long)
                .Columns("empID").DefaultValue = 0
            End With

            ''This is for the Employee
            strMember = txtEmployee.Lines

            ' One employee per line of txtEmployee. A blank line, such as the one after a trailing
            ' line break, is skipped by the test below.
            For x = 0 To strMember.Length - 1
                strName = strMember(x).ToString
                strName = Mid(strName, 1, 50)
                ' Split on spaces always gives at least one element, even for an empty line, so
                ' strCor(0) is safe to read before the blank check. For example, "John Smith"
                ' gives the login "John".
                strCor = strName.Split(" ")
                strUser = strCor(0)
                ' The first word, cut to 15 characters, becomes both empPassword and empLoginID.
                ' The full line, cut to 50 characters, becomes empName.
                strUser = Mid(strUser, 1, 15)

                If strName <> "" Then

                    ' The name is cut to 50 characters before quotes are doubled. The stored text
                    ' therefore keeps at most 50 characters, even if the SQL literal is longer.
                    strSQL = "INSERT INTO Employee(empName,empPassword,empLoginID,empIsActive)" & " VALUES('" & strName.Replace("'", "''") & "',"
                    strSQL &= "'" & strUser.Replace("'", "''") & "','" & strUser.Replace("'", "''") & "'," & ClsValueParser.BooleanValue(True) & ")"
                    ' The value InsertStatement returns is used as the new row's empID. Both the
                    ' profile update and the team membership below rely on it.
                    lngNewUserID = OTrans.InsertStatement(strSQL)
                    ' Every employee added by the wizard starts with profile 13. The chosen
                    ' manager is later moved to 14.
                    strSQL = "UPDATE Employee SET ProfID = 13 WHERE empID = " & lngNewUserID

                    OTrans.UpdateStatement(strSQL)
                    drEmp2 = odt_Employee.NewRow
                    drEmp2("empID") = lngNewUserID
                    odt_Employee.Rows.Add(drEmp2)

                End If

            Next

            ''Get the ID of the team manager

            strSQL = "SELECT empID FROM Employee WHERE empName = '" & cboTM.Text.Replace("'", "''") & "'"

            ' The manager is found by exact empName match on cboTM's text. This can match a row
            ' inserted a moment ago in this same transaction.
            lngEmpID = OTrans.GetSingleValue(strSQL)

            ' When the lookup gives 0, no team is created and no TeamEmployee rows are written.
            ' The product and lookup steps still run.
            If lngEmpID <> 0 Then

                strSQL = "UPDATE Employee SET profID = 14 WHERE empID = " & lngEmpID
                OTrans.UpdateStatement(strSQL)


                ''This is for the Team Creation
                strTeam = Trim(txtTeam.Text)
                ' Trimmed and cut to 50 characters before quotes are doubled, the same order used
                ' for the employee names.
                strTeam = Mid(strTeam, 1, 50).Replace("'", "''")

                strSQL = "INSERT INTO Team(tName,empID,tCreatedDate,tIsActive)" & "VALUES('" & strTeam & "'," & lngEmpID
                ' The created date is today, formatted as yyyy-MM-dd text, so the literal does not
                ' depend on the machine's date format.
                strSQL &= ",'" & Format(Today, "yyyy-MM-dd") & "'," & ClsValueParser.BooleanValue(True) & ")"
                lngTeamID = OTrans.InsertStatement(strSQL)

                'This will insert the Team Manager and the Team Member to the Team table
                ''TeamEmployee table
                For Each drEmp In odt_Employee.Rows
                    ' The manager is skipped if their line was also typed in txtEmployee, so they
                    ' are not also added as a member. Every other new employee joins the team.
                    ' Employees that existed before this click are not added.
                    If lngEmpID <> drEmp("empID") Then
                        strSQL = "INSERT INTO TeamEmployee(tID,empID) VALUES(" & lngTeamID & "," & drEmp("empID") & ")"
                        OTrans.InsertStatement(strSQL)
                    End If
                Next
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''''''''''''''''''Product and Price'''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For x = 0 To txtProduct.Lines.Length - 1

                strBoxName = txtProduct.Lines(x)

                ' Each non-blank line of txtProduct is either "name" or "name,price". For example,
                ' "Pen,12.5" gives Pen at 12.5, "Pen" gives Pen at 1, and "Pen,abc" gives Pen at
                ' 1.
                If strBoxName <> "" Then
                    strSp = strBoxName.Split(",")
                    If strSp.Length >= 2 Then
                        ' Every pass assigns the same two fields, so only the first two comma
                        ' parts count. "Pen,12.5,x" still gives Pen at 12.5.
                        For y = 0 To strSp.Length - 1
                            strInput = strSp(0)
                            If IsNumeric(strSp(1)) Then
                                ' The string is converted to Double by Visual Basic's
                                ' culture-aware conversion, the same rules IsNumeric applied just
                                ' before.
                                dblPrice = strSp(1)
                            Else
                                dblPrice = 1
                            End If

                        Next
                    Else
                        ' Split always returns at least one element, so this branch handles every
                        ' line without a comma. A price of 1 is used.
                        If strSp.Length = 1 Then
                            For y = 0 To strSp.Length - 1
                                strInput = strSp(0)
                            Next
                            dblPrice = 1
                        End If
                    End If

                    ' Cut to 50 characters after splitting, so only the name part is limited. The
                    ' price has already been parsed.
                    strInput = Mid(strInput, 1, 50)

                    ''This is for the Product Creation.
                    strSQL = "INSERT INTO Product(ProdName,ProdPrice,ProdIsActive)" & " VALUES('" & strInput.Replace("'", "''") & "',"
                    ' Invariant culture writes the price with a "." decimal separator whatever the
                    ' machine's locale. For example, 12.5 stays 12.5 and never becomes 12,5.
                    strSQL &= dblPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(strSQL)

                End If

            Next
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''''''''''''''''''Region''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            strRegion = txtRegion.Lines

            ' Each non-blank line becomes a UsrChild row under parent 8, the value
            ' modLogin.eUsrParent gives Region.
            For x = 0 To strRegion.Length - 1
                strName = strRegion(x).ToString

                If strName <> "" Then
                    strName = Mid(strName, 1, 50)
                    ''This is for the UsrChild tabled and the Region is assign to usrpID = 8
                    strSQL = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive)" & " VALUES(" & 8 & ",'" & strName.Replace("'", "''") & "',"
                    strSQL &= ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(strSQL)

                End If

            Next
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''''''''''''''''''Follow Up'''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            strFollowupType = txtFollowupType.Lines

            ' Lines become UsrChild rows under parent 4, which is eUsrParent.FollowupType. As with
            ' regions, blank lines are skipped and names are cut to 50 characters.
            For x = 0 To strFollowupType.Length - 1

                strName = strFollowupType(x).ToString
                If strName <> "" Then
                    strName = Mid(strName, 1, 50)
                    strSQL = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive)" & " VALUES(" & 4 & ",'" & strName.Replace("'", "''") & "',"

                    ''This is for the Follow Up. Follow up has an id of 4
                    strSQL &= ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(strSQL)
                End If
            Next
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''''''''''''''''''Booked'''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            strBooked = txtBooked.Lines

            ' txtBooked lines go under parent 5, following the same pattern as the region and
            ' follow-up types.
            For x = 0 To strBooked.Length - 1

                strInput = strBooked(x).ToString

                If strInput <> "" Then

                    strInput = Mid(strInput, 1, 50)
                    ' Insert into usrChild
                    strSQL = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive)" & " VALUES(" & 5 & ",'" & strInput.Replace("'", "''") & "',"
                    strSQL &= ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(strSQL)
                End If
            Next
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''''''''''''''''''Lost'''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            strLost = txtLost.Lines

            ' txtLost lines go under parent 6.
            For x = 0 To strLost.Length - 1

                strInput = strLost(x).ToString
                If strInput <> "" Then

                    strInput = Mid(strInput, 1, 50)
                    ' Insert into usrChild

                    strSQL = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive)" & " VALUES(" & 6 & ",'" & strInput.Replace("'", "''") & "',"
                    strSQL &= ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(strSQL)

                End If
            Next

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''''''''''''''''''Cancel'''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            strCancel = txtCancel.Lines

            ' txtCancel lines go under parent 7. This is the last write inside the transaction.
            For x = 0 To strCancel.Length - 1

                strInput = strCancel(x).ToString
                If strInput <> "" Then

                    strInput = Mid(strInput, 1, 50)
                    ' Insert into usrChild

                    strSQL = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive)" & " VALUES(" & 7 & ",'" & strInput.Replace("'", "''") & "',"
                    strSQL &= ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(strSQL)
                End If
            Next
            ''================================================================


            OTrans.CommitTransaction()
            ' The form closes and the main window is shown only after a successful commit. On
            ' failure, neither happens.
            Me.Close()
            ow_Main.Show()

        Catch ex As Exception
            ' This undoes every employee, team, product and lookup row inserted by this click.
            ' Because the form stays open, the user can correct the input and press Finish again.
            OTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

    ''' <summary>
    ''' Like the other skip buttons, this closes the wizard without saving.
    ''' </summary>
    Private Sub btnSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.Click


        Try

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnPrevStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevStatus.Click


        Try
            ' Editions 1 and 6 never visit the status tab going forward, so going back lands on
            ' tpFollowup. Other editions stay on tpStatus.
            Select Case lg_Edition

                Case 1
                    tcWizard.SelectedTab = tpFollowup
                Case 6
                    tcWizard.SelectedTab = tpFollowup
                Case Else
                    tcWizard.SelectedTab = tpStatus
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub


    ''' <summary>
    ''' Swaps the next button to its magenta image while the pointer is over it. The MouseLeave
    ''' handler restores the gray image.
    ''' </summary>
    Private Sub btnNxtEmployee_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.MouseHover
        Try
            btnNxtEmployee.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Restores the gray image set for the button's resting state.
    ''' </summary>
    Private Sub btnNxtEmployee_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.MouseLeave

        Try
            btnNxtEmployee.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    ''' <summary>
    ''' The skip buttons use skip_magenta and skip_gray in the same hover and leave pair.
    ''' </summary>
    Private Sub btnIntroClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntroClose.MouseHover

        Try
            btnIntroClose.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnIntroClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntroClose.MouseLeave

        Try
            btnIntroClose.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    ''' <summary>
    ''' The previous-style buttons use the previous_magenta and previous_gray pair.
    ''' </summary>
    Private Sub btnIntro_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntro.MouseHover

        Try
            btnIntro.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnIntro_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntro.MouseLeave

        Try
            btnIntro.BackgroundImage = My.Resources.previous_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnNextTeam_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextTeam.MouseHover

        Try
            btnNextTeam.BackgroundImage = My.Resources.next_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnNextTeam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextTeam.MouseLeave

        Try
            btnNextTeam.BackgroundImage = My.Resources.next_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnSkipEmp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipEmp.MouseHover
        Try
            btnSkipEmp.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnSkipEmp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipEmp.MouseLeave

        Try
            btnSkipEmp.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnSkipTeam_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipTeam.MouseHover
        Try
            btnSkipTeam.BackgroundImage = My.Resources.skip_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub btnSkipTeam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkipTeam.MouseLeave
        Try
            btnSkipTeam.BackgroundImage = My.Resources.skip_gray
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    ''' <summary>
    ''' Only the hover image is set for btnPrevEmp here. No MouseLeave handler in this file restores
    ''' its gray image.
    ''' </summary>
    Private Sub btnPrevEmp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevEmp.MouseHover
        Try
            btnPrevEmp.BackgroundImage = My.Resources.previous_magenta
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub


End Class
