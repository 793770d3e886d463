' Stand-in for the data behind the bank's help-desk web service (MelleLio.WsHelpDesk), which can't be had here:
' one in-process store of customers, accounts, account types, beneficiaries and transfers,
' loaded at first use from the seed file BankSeed.xml embedded in this assembly.
Imports System.Data

Namespace MelleLio.WsHelpDesk
    Public NotInheritable Class BankStore

        ''' <summary>The store; callers lock it while they read or change it.</summary>
        Public Shared ReadOnly Data As DataSet = Load()

        Private Sub New()
        End Sub

        Private Shared Function Load() As DataSet
            Dim ds As New DataSet("Bank")
            AddTable(ds, "Customer", "LoginName", "LoginPassword", "ClientId", "UserId:Int32", "ParentLoginId", "ProfilePassword", "TranPassword", "IsProfilePasswordRequired:Boolean", "IsTranPasswordRequired:Boolean")
            AddTable(ds, "Account", "AccountId:Int32", "UserId:Int32", "AccountNumber", "Head", "AccountTypeCode:Int32", "Balance:Decimal")
            AddTable(ds, "AccountType", "Value:Int32", "Description")
            AddTable(ds, "Beneficiary", "Id:Int32", "UserId:Int32", "BenName", "BenAccNo", "Status")
            AddTable(ds, "Transfer", "RefNo:Int32", "FromAccNo", "ToAccNo", "Amount:Decimal", "Remarks", "TranDate:DateTime", "Channel:Int32")
            For Each key In {"Beneficiary.Id", "Transfer.RefNo"}
                Dim column = ds.Tables(key.Split("."c)(0)).Columns(key.Split("."c)(1))
                column.AutoIncrement = True
                column.AutoIncrementSeed = 1
            Next
            Using seed = GetType(BankStore).Assembly.GetManifestResourceStream("BankSeed.xml")
                ds.ReadXml(seed, XmlReadMode.IgnoreSchema)
            End Using
            Return ds
        End Function

        Private Shared Sub AddTable(ByVal ds As DataSet, ByVal name As String, ParamArray columns() As String)
            Dim table = ds.Tables.Add(name)
            For Each column In columns
                Dim parts = column.Split(":"c)
                table.Columns.Add(parts(0), Type.GetType("System." & If(parts.Length > 1, parts(1), "String")))
            Next
        End Sub

        Public Shared Function Table(ByVal name As String) As DataTable
            Return Data.Tables(name)
        End Function

        ''' <summary>The rows of a table that match, with the given columns, as a new one-table data set.</summary>
        Public Shared Function Query(ByVal name As String, ByVal match As Func(Of DataRow, Boolean), ParamArray columns() As String) As DataSet
            SyncLock Data
                Dim found = Table(name).Clone()
                For Each row As DataRow In Table(name).Rows
                    If match(row) Then found.ImportRow(row)
                Next
                Dim ds As New DataSet
                ds.Tables.Add(New DataView(found).ToTable(name, False, columns))
                Return ds
            End SyncLock
        End Function

        ''' <summary>The first row of a table that matches, or Nothing.</summary>
        Public Shared Function Find(ByVal name As String, ByVal match As Func(Of DataRow, Boolean)) As DataRow
            SyncLock Data
                For Each row As DataRow In Table(name).Rows
                    If match(row) Then Return row
                Next
                Return Nothing
            End SyncLock
        End Function

    End Class
End Namespace
