Imports EQMS

''' <summary>
''' modLogin.wf_CheckModuleRights against ProfileRights rows in the SQL Server stand-in (schema
''' from src/DB/EQMS.sql, ProfileRights seeded for profile 1). A test profile gets its own rows,
''' which are removed again afterwards.
''' </summary>
<Collection("Database")>
Public Class ModLoginRightsTests
    Implements IDisposable

    Private ReadOnly wl_SavedEmpID As Long
    Private ReadOnly wl_SavedProfileID As Long
    Private ReadOnly wi_SavedEdition As Integer
    Private wl_TestProfileID As Long = 0

    Public Sub New()
        wl_SavedEmpID = ObjectForm.gl_EmpID
        wl_SavedProfileID = ObjectForm.gl_ProfileID
        wi_SavedEdition = modLogin.lg_Edition
        ' Edition 4 runs on SQL Server, the stand-in the tests use.
        modLogin.lg_Edition = 4
        ObjectForm.gl_EmpID = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If wl_TestProfileID <> 0 Then
            clsDataStore.Access.DeleteStatement("DELETE FROM ProfileRights WHERE profID = " & wl_TestProfileID)
            clsDataStore.Access.DeleteStatement("DELETE FROM Profile WHERE profID = " & wl_TestProfileID)
        End If
        ObjectForm.gl_EmpID = wl_SavedEmpID
        ObjectForm.gl_ProfileID = wl_SavedProfileID
        modLogin.lg_Edition = wi_SavedEdition
    End Sub

    ''' <summary>
    ''' A new profile whose only row, for module 7, allows edit and print and denies the rest.
    ''' </summary>
    Private Sub wp_UseDeniedProfile()
        wl_TestProfileID = CLng(clsDataStore.Access.InsertStatement("INSERT INTO Profile (profName) VALUES ('RightsTest')"))
        clsDataStore.Access.InsertStatement("INSERT INTO ProfileRights (profID,modID,prCanView,prCanAdd,prCanEdit," & _
            "prCanDelete,prCanPrint,prCanCancel,prCanExport) VALUES (" & wl_TestProfileID & ",7,1,0,1,0,1,0,0)")
        ObjectForm.gl_ProfileID = wl_TestProfileID
    End Sub

    <Fact>
    Public Sub DeniedRow_GivesEachFlagFromItsColumn()
        Dim lb_Add, lb_Edit, lb_Delete, lb_Print As Boolean
        wp_UseDeniedProfile()

        lb_Add = True : lb_Delete = True
        Assert.True(modLogin.wf_CheckModuleRights(7, lb_Add, lb_Edit, lb_Delete))
        Assert.False(lb_Add)
        Assert.True(lb_Edit)
        Assert.False(lb_Delete)

        modLogin.wf_CheckModuleRights(7, lb_Add, lb_Edit, lb_Print, lb_Delete)
        Assert.True(lb_Print)
    End Sub

    <Fact>
    Public Sub MissingRow_DeniesAll()
        Dim lb_Add, lb_Edit, lb_Delete, lb_Export As Boolean
        wp_UseDeniedProfile()

        lb_Add = True : lb_Edit = True : lb_Delete = True : lb_Export = True
        Assert.False(modLogin.wf_CheckModuleRights(9, lb_Add, lb_Edit, lb_Delete))
        Assert.False(lb_Add Or lb_Edit Or lb_Delete)
        Assert.False(modLogin.wf_CheckModuleRights(59, lb_Export))
        Assert.False(lb_Export)
    End Sub

    <Fact>
    Public Sub SystemLogin_SkipsTheRows()
        Dim lb_Add, lb_Edit, lb_Delete, lb_Export As Boolean
        wp_UseDeniedProfile()
        ObjectForm.gl_EmpID = -1

        modLogin.wf_CheckModuleRights(7, lb_Add, lb_Edit, lb_Delete)
        Assert.True(lb_Add And lb_Edit And lb_Delete)
        modLogin.wf_CheckModuleRights(59, lb_Export)
        Assert.True(lb_Export)
    End Sub
End Class

''' <summary>
''' The date presets take today from Date.Today. Each test works out the expected range for the
''' day it runs on by its own arithmetic, so the same tests check the month and year boundaries
''' when the run's clock is set to them (for example faketime '2024-01-01 09:00:00', '2023-12-31',
''' '2024-02-29', '2024-03-31', '2024-07-01').
''' </summary>
Public Class ModLoginDatePresetTests
    Private Shared Function wf_Monday(ByVal Day As Date) As Date
        Dim ld As Date = Day
        Do While ld.DayOfWeek <> DayOfWeek.Monday
            ld = ld.AddDays(-1)
        Loop
        Return ld
    End Function

    <Fact>
    Public Sub Weeks_StartOnMonday()
        Dim ld_From, ld_To As Date
        Dim ld_Today As Date = Date.Today

        modLogin.wp_GetCurrentWeekDate(ld_From, ld_To)
        Assert.Equal(wf_Monday(ld_Today), ld_From)
        Assert.Equal(ld_Today, ld_To)

        modLogin.wp_GetLastWeekDate(ld_From, ld_To)
        Assert.Equal(DayOfWeek.Monday, ld_From.DayOfWeek)
        Assert.Equal(ld_From.AddDays(6), ld_To)
        Assert.Equal(wf_Monday(ld_Today).AddDays(-1), ld_To)
    End Sub

    <Fact>
    Public Sub Months_ThisToTodayAndLastWhole()
        Dim ld_From, ld_To As Date
        Dim ld_Today As Date = Date.Today
        Dim ld_LastMonth As Date = New Date(ld_Today.Year, ld_Today.Month, 1).AddDays(-1)

        modLogin.wp_GetThisMonthDate(ld_From, ld_To)
        Assert.Equal(New Date(ld_Today.Year, ld_Today.Month, 1), ld_From)
        Assert.Equal(ld_Today, ld_To)

        ' In January this is December of the year before.
        modLogin.wp_GetLastMonthDate(ld_From, ld_To)
        Assert.Equal(New Date(ld_LastMonth.Year, ld_LastMonth.Month, 1), ld_From)
        Assert.Equal(New Date(ld_LastMonth.Year, ld_LastMonth.Month, Date.DaysInMonth(ld_LastMonth.Year, ld_LastMonth.Month)), ld_To)
    End Sub

    <Fact>
    Public Sub QuarterAndHalfYear_StartOnTheirFirstMonth()
        Dim ld_From, ld_To As Date
        Dim ld_Today As Date = Date.Today
        Dim li_Quarter() As Integer = {1, 1, 1, 4, 4, 4, 7, 7, 7, 10, 10, 10}

        modLogin.wp_GetQuaterlyDate(ld_From, ld_To)
        Assert.Equal(New Date(ld_Today.Year, li_Quarter(ld_Today.Month - 1), 1), ld_From)
        Assert.Equal(ld_Today, ld_To)

        modLogin.wp_GetHalfYearlyDate(ld_From, ld_To)
        Assert.Equal(New Date(ld_Today.Year, If(ld_Today.Month <= 6, 1, 7), 1), ld_From)
        Assert.Equal(ld_Today, ld_To)
    End Sub

    <Fact>
    Public Sub Years_ThisToTodayAndLastWhole()
        Dim ld_From, ld_To As Date
        Dim ld_Today As Date = Date.Today

        modLogin.wp_GetThisYearDate(ld_From, ld_To)
        Assert.Equal(New Date(ld_Today.Year, 1, 1), ld_From)
        Assert.Equal(ld_Today, ld_To)

        modLogin.wp_GetLastYearDate(ld_From, ld_To)
        Assert.Equal(New Date(ld_Today.Year - 1, 1, 1), ld_From)
        Assert.Equal(New Date(ld_Today.Year - 1, 12, 31), ld_To)
    End Sub
End Class
