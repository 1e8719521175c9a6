' On load, looks up the lender, owner and endorsement records for each file number in a fixed list
' through the business-layer classes. Each record found becomes a remittance row, and its
' remittance amount is added to a per-file total. The totals go into ExportExcel rows bound to the
' grid's master template, and all remittance rows go into one child template. A FileNo relation
' links the two levels, and a bottom summary row counts files and sums totals. The grid is set up
' only after the loop has filled both lists.
Imports Telerik.WinControls.UI

Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lendersNames1 As List(Of String) = New List(Of String)

        lendersNames1.Add("DOE 1123") ' this is file without properties (for Testing)
        lendersNames1.Add("FIRST AM 1")
        Dim mylist As List(Of ExportExcel) = New List(Of ExportExcel)
        Dim RemitList As List(Of remittance) = New List(Of remittance)
        Dim TotalSum As Decimal = 0

        For Each item1 As String In lendersNames1
            ' Reset for each file so one file's total never carries into the next file's row.
            TotalSum = 0
            ' A new business-layer object is built for each lookup, all from the same shared
            ' database path and engine.
            Dim lendersBLL1 As CALMENO.BLL.TILendersBLL = New CALMENO.BLL.TILendersBLL(Closers_Choice_Public_Variables.dataPath.DatabasesPath, Closers_Choice_Public_Variables.dbEngine)
            Dim ti_lender1 As CALMENO.DAL.EDMX.TILENDER = lendersBLL1.GetRecord(item1)

            Dim ownersBll As CALMENO.BLL.TIOwnersBLL = New CALMENO.BLL.TIOwnersBLL(Closers_Choice_Public_Variables.dataPath.DatabasesPath, Closers_Choice_Public_Variables.dbEngine)
            Dim ti_Owners As CALMENO.DAL.EDMX.TIOWNER = ownersBll.GetRecord(item1)

            Dim endorsementsBll As CALMENO.BLL.TIEndorsementsBLL = New CALMENO.BLL.TIEndorsementsBLL(Closers_Choice_Public_Variables.dataPath.DatabasesPath, Closers_Choice_Public_Variables.dbEngine)
            Dim ti_Endorsements As List(Of CALMENO.DAL.EDMX.Models.TIEndorsements) = endorsementsBll.GetRecord(item1)

            Dim TempExport As ExportExcel = New ExportExcel
            TempExport.FileNo = item1
            ' Built by plain concatenation with no separator, so "FIRST AM 1" gives "Prop AddFIRST
            ' AM 1".
            TempExport.PropertyAddress = "Prop Add" & item1
            TempExport.trackingNumber = "tracking " & item1

            ' Each of the three sources is checked on its own, so a file with no records still
            ' gets a row with a total of 0. For example, lender 100, owner 50 and endorsements of
            ' 10 and Nothing add up to 160 and add four remittance rows for that file.
            If ti_lender1 IsNot Nothing Then
                'Adding Lendders
                Dim r1 As remittance = New remittance
                r1.FileNo = item1
                r1.Type = "Lender Remittance"
                r1.Amount = CDec(ti_lender1.REMITTANCE)
                RemitList.Add(r1)
                'summingup
                If ti_lender1.REMITTANCE Is Nothing Then
                    TotalSum = TotalSum + 0
                Else
                    TotalSum = TotalSum + ti_lender1.REMITTANCE
                End If
            End If
            If ti_Owners IsNot Nothing Then
                Dim r1 As remittance = New remittance
                r1.Type = "Owner Remittance"
                r1.Amount = CDec(ti_Owners.REMITTANCE)
                r1.FileNo = item1
                RemitList.Add(r1)

                If ti_Owners.REMITTANCE Is Nothing Then
                    TotalSum = TotalSum + 0
                Else
                    TotalSum = TotalSum + ti_Owners.REMITTANCE
                End If
            End If

            'Adding Other Closing Addendums
            If ti_Endorsements IsNot Nothing Then
                ' Each endorsement adds its own remittance row, labelled with its name.
                For Each endor In ti_Endorsements
                    Dim r0 As remittance = New remittance
                    r0.FileNo = item1
                    r0.Type = "Endorsement: " & endor.ENDNAME
                    r0.Amount = CDec(endor.REMITDLR)
                    RemitList.Add(r0)

                    If endor.REMITDLR Is Nothing Then
                        TotalSum = TotalSum + 0
                    Else
                        TotalSum = TotalSum + endor.REMITDLR
                    End If
                Next
            End If

            TempExport.TotalRemitAmt = TotalSum
            mylist.Add(TempExport)

        Next

        RadGridView1.DataSource = mylist
        RadGridView1.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

        ' One child template holds the remittance rows of every file. The relation below filters
        ' them per parent row.
        Dim template As GridViewTemplate = New GridViewTemplate()

        template.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
        template.DataSource = RemitList
        ' Hides the third column generated from remittance's properties. In declaration order that
        ' is FileNo, which already shows on the parent row.
        template.Columns(2).IsVisible = False
        Me.RadGridView1.MasterTemplate.Templates.Add(template)

        Dim relation As GridViewRelation = New GridViewRelation(RadGridView1.MasterTemplate)
        relation.ChildTemplate = template
        relation.RelationName = "FileToRemits"
        ' Parent and child both key on FileNo, so a file row expands to exactly the remittances
        ' whose FileNo matches.
        relation.ParentColumnNames.Add("FileNo")
        relation.ChildColumnNames.Add("FileNo")
        Me.RadGridView1.Relations.Add(relation)

        Dim TotalFiles As GridViewSummaryItem = New GridViewSummaryItem("FileNo", " No of Files: {0} ", GridAggregateFunction.Count)
        Dim TotalRemitAmt As GridViewSummaryItem = New GridViewSummaryItem("TotalRemitAmt", "Total Remittance Amount : {0}", GridAggregateFunction.Sum)

        Dim summary As GridViewSummaryRowItem = New GridViewSummaryRowItem()
        ' Items are added in this order, so the remittance sum comes before the file count in the
        ' summary row.
        summary.Add(TotalRemitAmt)
        summary.Add(TotalFiles)

        Me.RadGridView1.MasterTemplate.SummaryRowsBottom.Add(summary)
    End Sub


End Class

Public Class remittance
    Public Property Type As String
    Public Property Amount As Decimal
    Public Property FileNo As String

End Class

Public Class ExportExcel
    Public Property FileNo As String
    Public Property PropertyAddress As String
    Public Property trackingNumber As String
    Public Property TotalRemitAmt As Decimal
End Class
