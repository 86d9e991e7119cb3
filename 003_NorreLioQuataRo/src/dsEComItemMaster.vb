''' <summary>
''' The item list the related-company sync sends to the group company: one row per part, its
''' columns in the order FetchItemMasterFile and FetchItemOnHand fill them by position.
''' </summary>
Public Class dsEComItemMaster
    Inherits System.Data.DataSet

    Private ReadOnly m_tblEComItemMaster As New DataTable("tblEComItemMaster")

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEComItemMaster"
        With m_tblEComItemMaster.Columns
            .Add("intRow", GetType(Integer))
            .Add("strItemNo", GetType(String))
            .Add("strItemDesc", GetType(String))
            .Add("strMeasure", GetType(String))
            .Add("decPrice", GetType(Decimal))
            .Add("strCategory", GetType(String))
            .Add("strAcctSet", GetType(String))
            .Add("bitInvSerialType", GetType(Boolean))
            .Add("strBarCode", GetType(String))
            .Add("bitInactive", GetType(Boolean))
            .Add("decOnHand", GetType(Decimal))
            .Add("decAvailable", GetType(Decimal))
            .Add("strVendItemCode", GetType(String))
            .Add("strVendNo", GetType(String))
            .Add("strLocName", GetType(String))
            .Add("strInvSerialType", GetType(String))
        End With
        Me.Tables.Add(m_tblEComItemMaster)
    End Sub

    Public ReadOnly Property tblEComItemMaster() As DataTable
        Get
            Return m_tblEComItemMaster
        End Get
    End Property
End Class
