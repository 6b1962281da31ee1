' Exposes the form's wl_ModID value as the LoadEnqHistroy property, stored and returned unchanged.
Imports EQMS.clsDBConnectionObj
Imports System.Net.Mail

Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    Public Property LoadEnqHistroy() As Int64
        Get
            Return wl_ModID
        End Get
        Set(ByVal Value As Int64)
            ' Any Int64 is accepted here, zero and negatives included, with no validation.
            wl_ModID = Value


        End Set
    End Property

End Class
