' Part of the stand-in for Infragistics NetAdvantage for Windows Forms: resolves a control's
' DataSource to a list and its item properties (Friend helper; Mono's ListBindingHelper is not
' implemented, so this does the same for the sources EQMS binds: DataTable, DataView, DataSet),
' and tells the numeric columns the chart draws and the exporter writes as numbers.
Imports System.Collections
Imports System.ComponentModel

Namespace Infragistics.Win

    Friend Module StandInDataLists

        ''' <summary>The rows of a data source as a list, or Nothing.</summary>
        Friend Function ListOf(source As Object) As IList
            If source Is Nothing Then Return Nothing
            Dim ds As DataSet = TryCast(source, DataSet)
            If ds IsNot Nothing Then
                If ds.Tables.Count = 0 Then Return Nothing
                Return ds.Tables(0).DefaultView
            End If
            Dim dt As DataTable = TryCast(source, DataTable)
            If dt IsNot Nothing Then Return dt.DefaultView
            Dim ls As IListSource = TryCast(source, IListSource)
            If ls IsNot Nothing Then Return ls.GetList()
            Return TryCast(source, IList)
        End Function

        ''' <summary>The columns (item properties) of a list from ListOf.</summary>
        Friend Function PropertiesOf(list As IList) As PropertyDescriptorCollection
            If list Is Nothing Then Return New PropertyDescriptorCollection(Nothing)
            Dim typed As ITypedList = TryCast(list, ITypedList)
            If typed IsNot Nothing Then Return typed.GetItemProperties(Nothing)
            If list.Count > 0 AndAlso list(0) IsNot Nothing Then Return TypeDescriptor.GetProperties(list(0))
            For Each i As Type In list.GetType().GetInterfaces()
                If i.IsGenericType AndAlso i.GetGenericTypeDefinition() Is GetType(IList(Of )) Then
                    Return TypeDescriptor.GetProperties(i.GetGenericArguments()(0))
                End If
            Next
            Return New PropertyDescriptorCollection(Nothing)
        End Function

        Friend Function IsNumber(t As Type) As Boolean
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

    End Module

End Namespace
