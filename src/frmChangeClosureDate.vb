''' <summary>
''' A dialog for picking a closure date. The caller sets ClosureDate before showing the form, and
''' Load copies that value into txtClosureDt. Save stores the dtpClosureDate value as a short date
''' string and closes the form. Any other way of closing leaves ClosureDate as an empty string.
''' Closing also clears the shared ObjectForm reference to this form.
''' </summary>
Public Class frmChangeClosureDate
    ''' <summary>
    ''' Carries the existing date in and the result out; an empty string means no date was chosen.
    ''' </summary>
    Dim ld_ClosureDt As String
    ''' <summary>
    ''' Becomes True only in Save, so FormClosed keeps the picked date instead of clearing it.
    ''' </summary>
    Dim lb_EditFlag As Boolean
    ' [ Selected Value Property External to form ]
    Public Property ClosureDate() As String
        Get
            Return ld_ClosureDt
        End Get
        Set(ByVal value As String)
            ld_ClosureDt = value
        End Set
    End Property
    Private Sub frmChangeClosureDate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Catches closes that bypass Save, such as the window's close box.
            If lb_EditFlag = False Then
                ' Close The Form
                ld_ClosureDt = ""
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    
    ' [ Operation on Form Loading ]
    Private Sub frmChangeClosureDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtClosureDt.Text = ld_ClosureDt
            ' The text box shows the current date, and focus goes to the picker for the new one.
            dtpClosureDate.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ' [ Free object Declaration in It ]
    Private Sub frmChangeClosureDate_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.ObjfrmChangeClosureDate = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ' [ Close form operation ]
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Close Form
            ld_ClosureDt = ""
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ' [ Save Functionality ]
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' ToShortDateString follows the current culture's short date format.
            ld_ClosureDt = dtpClosureDate.Value.ToShortDateString
            lb_EditFlag = True
            Me.Close()
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ' [ Set Form Back Color ]
    Private Sub wp_SetBackColor()
        Try
            ' The form and its toolstrip take the shared gc_BackColor.
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
