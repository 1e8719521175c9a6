' Applies the rows a user has accepted in the comparison grid to the file's party and master
' records, then saves them and, when response details are present, reports the response back
' through a service client. The click handler walks the grid once and routes each checked row by
' its Code. Buyer and seller codes fill one of ten cached BSINFO slots from the shared buyerSeller
' object, while agent codes copy the row's New value onto ccFile.CCMaster and raise a flag. Only
' after the walk does it write: the master first, then each touched buyer and seller slot, then
' the status call. Any exception is shown as a message, and the handler sets refreshscreen and
' closes the form whether or not the work succeeded.
Imports System.Linq
Imports Telerik.WinControls.UI
Imports System.ServiceModel
Imports welteTix.ccLink

Partial Public Class NextDealDiff
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Copies the accepted grid rows into the closing file's records and saves them. Each checked
    ''' row names one field by its Code, and the matching record is changed in memory. Nothing is
    ''' written to storage until the whole grid has been walked. For example, if BUYER1 and
    ''' BUYER1CITY are both checked, the first row looks up the buyer 1 record, the second row
    ''' reuses it, and that record is saved once.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        ' Set by any agent row. The master record is written only when this is True, so a run that
        ' touches only buyers or sellers leaves the master record unsaved.
        Dim titleUpdate As Boolean = False
        ' One slot per buyer order 1 to 5 and per seller order 1 to 5. A slot stays Nothing until
        ' a row for that party is accepted, and only non-Nothing slots are saved after the loop.
        Dim bsinfob1 As ccLink.BSINFO = Nothing
        ' The digit in each slot's name is the BSORDER it is keyed on. bsinfob2 is only ever
        ' looked up or built with BSFLAG "B" and BSORDER 2, and no branch ever moves a record from
        ' one slot to another.
        Dim bsinfob2 As ccLink.BSINFO = Nothing
        Dim bsinfob3 As ccLink.BSINFO = Nothing
        Dim bsinfob4 As ccLink.BSINFO = Nothing
        ' bsinfob4 and bsinfob5 are handled exactly like the lower orders. Nothing here limits
        ' which orders a file may already hold; it limits only which orders this method can edit.
        Dim bsinfob5 As ccLink.BSINFO = Nothing
        ' The seller slots mirror the buyer slots with BSFLAG "S". A buyer and a seller that share
        ' an order, such as B/1 and S/1, are held and saved as two separate records.
        Dim bsinfos1 As ccLink.BSINFO = Nothing
        Dim bsinfos2 As ccLink.BSINFO = Nothing
        Dim bsinfos3 As ccLink.BSINFO = Nothing
        Dim bsinfos4 As ccLink.BSINFO = Nothing
        ' A slot that ends the loop as Nothing causes no save at all, so a party with no accepted
        ' rows is left exactly as stored.
        Dim bsinfos5 As ccLink.BSINFO = Nothing

        ' The wait cursor covers the row loop, every save and the partner status call. The form is
        ' closed only after this block ends.
        Using New WaitCursor
            ' Because the Try sits inside the Using, the Catch and its message box run before the
            ' wait cursor object is disposed at End Using.
            Try
                ' Every grid row is visited, in grid order. When two accepted rows set the same
                ' field, the later row wins, because both write into the same in-memory record.
                For Each rowinfo As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
                    ' Cells(0) holds the accept checkbox. A checked row whose New cell is Nothing
                    ' is skipped entirely, so it can neither create a record nor set a field.
                    If rowinfo.Cells(0).Value = True AndAlso rowinfo.Cells("New").Value IsNot Nothing Then
                        ' Writes only to the console and has no effect on what is saved.
                        Console.WriteLine(rowinfo.Cells("Code").Value)
                        ' Codes are matched as exact strings. A code with no Case here falls
                        ' through silently and changes nothing, so a new field needs its own Case
                        ' branch.
                        Select Case rowinfo.Cells("Code").Value
                            ' Buyer and seller branches never read the New cell, yet the row is
                            ' still skipped when New is Nothing, so a checked buyer row with an
                            ' empty New cell copies nothing from buyerSeller. Worked case: with no
                            ' stored B/1 record and rows BUYER1 then BUYER1ZIP checked, this
                            ' branch builds B/1 and sets its five name fields, and the ZIP branch
                            ' then reuses it and sets only BSZIP.
                            Case "BUYER1"
                                ' The lookup runs at most once per slot per click. After it,
                                ' bsinfob1 holds the found or built record, and every later buyer
                                ' 1 row edits that same object rather than searching again.
                                If bsinfob1 Is Nothing Then
                                    ' SingleOrDefault throws when the file holds more than one
                                    ' record with the same flag and order. That exception happens
                                    ' before any save, so the whole accept saves nothing and only
                                    ' the message is shown.
                                    bsinfob1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    ' No existing record for this flag and order means a new one
                                    ' is built. Only BSFLAG and BSORDER are set here, and the new
                                    ' record is not added to ccFile.BSInfo, so it reaches storage
                                    ' only through the save after the loop.
                                    If bsinfob1 Is Nothing Then
                                        ' A record built here starts with only its flag and order.
                                        ' The accepted rows add the rest, and any field that no
                                        ' accepted row sets keeps the value a new BSINFO is
                                        ' created with.
                                        bsinfob1 = New ccLink.BSINFO()
                                        bsinfob1.BSFLAG = "B"
                                        ' The flag and order set here are the same pair the lookup
                                        ' just searched for, so the built record fills the slot
                                        ' that the lookup would have filled.
                                        bsinfob1.BSORDER = 1
                                    End If
                                End If
                                ' Name values come from buyerSeller, not from the row's New cell.
                                ' The row only decides which group of fields is copied. All five
                                ' name parts are copied together.
                                bsinfob1.BSFIRST = buyerSeller.firstName
                                ' Each name part is overwritten even when the buyerSeller value is
                                ' empty or Nothing, so accepting the name row can blank a middle
                                ' name or suffix that the stored record already had.
                                bsinfob1.BSMIDDLE = buyerSeller.middleName
                                bsinfob1.BSLASTNAME = buyerSeller.lastName
                                bsinfob1.BSSUFFIX = buyerSeller.suffixName
                                ' BSNAME takes fullName as given and is not rebuilt from the four
                                ' parts above. The stored full name therefore agrees with the
                                ' parts only as far as buyerSeller's own values agree.
                                bsinfob1.BSNAME = buyerSeller.fullName
                            ' Every BUYER1 code repeats the same lookup-or-create guard. Whichever
                            ' buyer 1 row comes first, the record exists before its field is set,
                            ' and the later rows reuse it.
                            Case "BUYER1ADDRESS"
                                ' This guard repeats the BUYER1 guard word for word. A change to
                                ' how buyer 1 is found or built must be made in all seven buyer 1
                                ' branches, or the record used would depend on which buyer 1 row
                                ' comes first in the grid.
                                If bsinfob1 Is Nothing Then
                                    ' If ccFile.BSInfo is Nothing, the Where call throws here. The
                                    ' exception is caught below, so no save runs and only the
                                    ' message appears.
                                    bsinfob1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob1 Is Nothing Then
                                        bsinfob1 = New ccLink.BSINFO()
                                        bsinfob1.BSFLAG = "B"
                                        bsinfob1.BSORDER = 1
                                    End If
                                End If
                                ' Only the street is copied for an ADDRESS row. City, state and
                                ' zip each need their own accepted row.
                                bsinfob1.BSSTREET = buyerSeller.street
                            ' Worked case: on a file with a stored B/1 record, accepting only
                            ' BUYER1CITY changes BSCITY alone. The name, street, state, zip, email
                            ' and phone keep their stored values in the record that is saved.
                            Case "BUYER1CITY"
                                If bsinfob1 Is Nothing Then
                                    bsinfob1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob1 Is Nothing Then
                                        ' Building B/1 here rather than in the BUYER1 branch gives
                                        ' the same record shape, flag B and order 1, so the saved
                                        ' result does not depend on which buyer 1 row happened to
                                        ' create it.
                                        bsinfob1 = New ccLink.BSINFO()
                                        bsinfob1.BSFLAG = "B"
                                        bsinfob1.BSORDER = 1
                                    End If
                                End If
                                ' If buyerSeller is Nothing, reading city throws. Every buyer and
                                ' seller branch reads buyerSeller and the agent branches do not,
                                ' so a click with only agent rows never touches it.
                                bsinfob1.BSCITY = buyerSeller.city
                            Case "BUYER1STATE"
                                If bsinfob1 Is Nothing Then
                                    bsinfob1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob1 Is Nothing Then
                                        bsinfob1 = New ccLink.BSINFO()
                                        bsinfob1.BSFLAG = "B"
                                        bsinfob1.BSORDER = 1
                                    End If
                                End If
                                ' Accepting BUYER1STATE alone leaves the stored BSCITY and BSZIP
                                ' unchanged. City, state and zip are written together only when
                                ' all three rows are checked.
                                bsinfob1.BSSTATE = buyerSeller.state
                            Case "BUYER1ZIP"
                                If bsinfob1 Is Nothing Then
                                    bsinfob1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob1 Is Nothing Then
                                        bsinfob1 = New ccLink.BSINFO()
                                        bsinfob1.BSFLAG = "B"
                                        bsinfob1.BSORDER = 1
                                    End If
                                End If
                                ' BSZIP is assigned straight from buyerSeller.zip, with no format
                                ' check in this method.
                                bsinfob1.BSZIP = buyerSeller.zip
                            Case "BUYER1EMAIL"
                                If bsinfob1 Is Nothing Then
                                    bsinfob1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob1 Is Nothing Then
                                        bsinfob1 = New ccLink.BSINFO()
                                        bsinfob1.BSFLAG = "B"
                                        bsinfob1.BSORDER = 1
                                    End If
                                End If
                                ' The email row writes only BSEMAIL1. No branch in this method
                                ' sets any other email field on BSINFO.
                                bsinfob1.BSEMAIL1 = buyerSeller.email
                            ' Every buyer order from 1 to 5 uses a phone code ending in BSPHONE1.
                            ' Among the sellers only order 1 does, and sellers 2 to 5 each end in
                            ' BSPHONE followed by their own order.
                            Case "BUYER1BSPHONE1"
                                If bsinfob1 Is Nothing Then
                                    bsinfob1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob1 Is Nothing Then
                                        bsinfob1 = New ccLink.BSINFO()
                                        bsinfob1.BSFLAG = "B"
                                        bsinfob1.BSORDER = 1
                                    End If
                                End If
                                ' The phone row fills BSPHONE1 from the work number of
                                ' buyerSeller.
                                bsinfob1.BSPHONE1 = buyerSeller.work
                            ' Buyer 2 uses the same lookup-or-create with BSFLAG "B" and BSORDER
                            ' 2, and it fills the same fields from buyerSeller as buyer 1.
                            Case "BUYER2"
                                ' buyerSeller is one object, so accepting BUYER1 and BUYER2 in the
                                ' same click copies the same first, middle, last, suffix and full
                                ' name into both the B/1 and B/2 records.
                                If bsinfob2 Is Nothing Then
                                    ' The lookup matches on flag and order together. A seller
                                    ' record with order 2, or a buyer record with any other order,
                                    ' is never picked up for this slot.
                                    bsinfob2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob2 Is Nothing Then
                                        bsinfob2 = New ccLink.BSINFO()
                                        bsinfob2.BSFLAG = "B"
                                        bsinfob2.BSORDER = 2
                                    End If
                                End If
                                bsinfob2.BSFIRST = buyerSeller.firstName
                                bsinfob2.BSMIDDLE = buyerSeller.middleName
                                bsinfob2.BSLASTNAME = buyerSeller.lastName
                                bsinfob2.BSSUFFIX = buyerSeller.suffixName
                                bsinfob2.BSNAME = buyerSeller.fullName
                            ' Worked case: if BUYER2ADDRESS comes before BUYER2 in the grid, this
                            ' branch is the one that looks up or builds B/2. The later BUYER2 row
                            ' then finds bsinfob2 already set and writes only the names.
                            Case "BUYER2ADDRESS"
                                If bsinfob2 Is Nothing Then
                                    bsinfob2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob2 Is Nothing Then
                                        bsinfob2 = New ccLink.BSINFO()
                                        bsinfob2.BSFLAG = "B"
                                        bsinfob2.BSORDER = 2
                                    End If
                                End If
                                bsinfob2.BSSTREET = buyerSeller.street
                            Case "BUYER2CITY"
                                If bsinfob2 Is Nothing Then
                                    bsinfob2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob2 Is Nothing Then
                                        bsinfob2 = New ccLink.BSINFO()
                                        bsinfob2.BSFLAG = "B"
                                        bsinfob2.BSORDER = 2
                                    End If
                                End If
                                ' Worked case: with BUYER2CITY checked and a stored B/2 record
                                ' whose city differs, BSCITY on that record becomes
                                ' buyerSeller.city. B/2 is then saved after the loop even if no
                                ' other B/2 row was accepted.
                                bsinfob2.BSCITY = buyerSeller.city
                            Case "BUYER2STATE"
                                If bsinfob2 Is Nothing Then
                                    bsinfob2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob2 Is Nothing Then
                                        bsinfob2 = New ccLink.BSINFO()
                                        bsinfob2.BSFLAG = "B"
                                        bsinfob2.BSORDER = 2
                                    End If
                                End If
                                bsinfob2.BSSTATE = buyerSeller.state
                            Case "BUYER2ZIP"
                                If bsinfob2 Is Nothing Then
                                    bsinfob2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob2 Is Nothing Then
                                        bsinfob2 = New ccLink.BSINFO()
                                        bsinfob2.BSFLAG = "B"
                                        bsinfob2.BSORDER = 2
                                    End If
                                End If
                                bsinfob2.BSZIP = buyerSeller.zip
                            Case "BUYER2EMAIL"
                                If bsinfob2 Is Nothing Then
                                    bsinfob2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob2 Is Nothing Then
                                        bsinfob2 = New ccLink.BSINFO()
                                        bsinfob2.BSFLAG = "B"
                                        bsinfob2.BSORDER = 2
                                    End If
                                End If
                                bsinfob2.BSEMAIL1 = buyerSeller.email
                            Case "BUYER2BSPHONE1"
                                If bsinfob2 Is Nothing Then
                                    bsinfob2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob2 Is Nothing Then
                                        bsinfob2 = New ccLink.BSINFO()
                                        bsinfob2.BSFLAG = "B"
                                        bsinfob2.BSORDER = 2
                                    End If
                                End If
                                bsinfob2.BSPHONE1 = buyerSeller.work
                            ' Buyer 3 uses the same pattern, keyed by BSFLAG "B" and BSORDER 3.
                            Case "BUYER3"
                                ' The buyer 3 slot starts as Nothing on every click, so a stored
                                ' B/3 record is looked up fresh each time this handler runs.
                                If bsinfob3 Is Nothing Then
                                    bsinfob3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob3 Is Nothing Then
                                        bsinfob3 = New ccLink.BSINFO()
                                        bsinfob3.BSFLAG = "B"
                                        bsinfob3.BSORDER = 3
                                    End If
                                End If
                                bsinfob3.BSFIRST = buyerSeller.firstName
                                bsinfob3.BSMIDDLE = buyerSeller.middleName
                                bsinfob3.BSLASTNAME = buyerSeller.lastName
                                bsinfob3.BSSUFFIX = buyerSeller.suffixName
                                bsinfob3.BSNAME = buyerSeller.fullName
                            ' If two rows coded BUYER3ADDRESS are both checked, the street is
                            ' written twice from the same buyerSeller.street, so the result is the
                            ' same as accepting one.
                            Case "BUYER3ADDRESS"
                                If bsinfob3 Is Nothing Then
                                    bsinfob3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob3 Is Nothing Then
                                        bsinfob3 = New ccLink.BSINFO()
                                        bsinfob3.BSFLAG = "B"
                                        bsinfob3.BSORDER = 3
                                    End If
                                End If
                                bsinfob3.BSSTREET = buyerSeller.street
                            Case "BUYER3CITY"
                                If bsinfob3 Is Nothing Then
                                    bsinfob3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob3 Is Nothing Then
                                        bsinfob3 = New ccLink.BSINFO()
                                        bsinfob3.BSFLAG = "B"
                                        bsinfob3.BSORDER = 3
                                    End If
                                End If
                                bsinfob3.BSCITY = buyerSeller.city
                            Case "BUYER3STATE"
                                If bsinfob3 Is Nothing Then
                                    bsinfob3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob3 Is Nothing Then
                                        bsinfob3 = New ccLink.BSINFO()
                                        bsinfob3.BSFLAG = "B"
                                        bsinfob3.BSORDER = 3
                                    End If
                                End If
                                bsinfob3.BSSTATE = buyerSeller.state
                            Case "BUYER3ZIP"
                                If bsinfob3 Is Nothing Then
                                    bsinfob3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob3 Is Nothing Then
                                        bsinfob3 = New ccLink.BSINFO()
                                        bsinfob3.BSFLAG = "B"
                                        bsinfob3.BSORDER = 3
                                    End If
                                End If
                                bsinfob3.BSZIP = buyerSeller.zip
                            Case "BUYER3EMAIL"
                                If bsinfob3 Is Nothing Then
                                    bsinfob3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob3 Is Nothing Then
                                        bsinfob3 = New ccLink.BSINFO()
                                        bsinfob3.BSFLAG = "B"
                                        bsinfob3.BSORDER = 3
                                    End If
                                End If
                                bsinfob3.BSEMAIL1 = buyerSeller.email
                            Case "BUYER3BSPHONE1"
                                If bsinfob3 Is Nothing Then
                                    bsinfob3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob3 Is Nothing Then
                                        bsinfob3 = New ccLink.BSINFO()
                                        bsinfob3.BSFLAG = "B"
                                        bsinfob3.BSORDER = 3
                                    End If
                                End If
                                bsinfob3.BSPHONE1 = buyerSeller.work
                            ' Buyer 4 uses the same pattern, keyed by BSFLAG "B" and BSORDER 4.
                            Case "BUYER4"
                                ' A file with only two stored buyers still accepts BUYER4 rows.
                                ' The lookup finds no B/4 record, so a new one is built and then
                                ' saved like any other slot, without any check that a B/3 record
                                ' exists.
                                If bsinfob4 Is Nothing Then
                                    bsinfob4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob4 Is Nothing Then
                                        bsinfob4 = New ccLink.BSINFO()
                                        bsinfob4.BSFLAG = "B"
                                        bsinfob4.BSORDER = 4
                                    End If
                                End If
                                bsinfob4.BSFIRST = buyerSeller.firstName
                                bsinfob4.BSMIDDLE = buyerSeller.middleName
                                bsinfob4.BSLASTNAME = buyerSeller.lastName
                                bsinfob4.BSSUFFIX = buyerSeller.suffixName
                                bsinfob4.BSNAME = buyerSeller.fullName
                            Case "BUYER4ADDRESS"
                                If bsinfob4 Is Nothing Then
                                    bsinfob4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob4 Is Nothing Then
                                        bsinfob4 = New ccLink.BSINFO()
                                        bsinfob4.BSFLAG = "B"
                                        bsinfob4.BSORDER = 4
                                    End If
                                End If
                                bsinfob4.BSSTREET = buyerSeller.street
                            Case "BUYER4CITY"
                                If bsinfob4 Is Nothing Then
                                    bsinfob4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob4 Is Nothing Then
                                        bsinfob4 = New ccLink.BSINFO()
                                        bsinfob4.BSFLAG = "B"
                                        bsinfob4.BSORDER = 4
                                    End If
                                End If
                                bsinfob4.BSCITY = buyerSeller.city
                            Case "BUYER4STATE"
                                If bsinfob4 Is Nothing Then
                                    bsinfob4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob4 Is Nothing Then
                                        bsinfob4 = New ccLink.BSINFO()
                                        bsinfob4.BSFLAG = "B"
                                        bsinfob4.BSORDER = 4
                                    End If
                                End If
                                bsinfob4.BSSTATE = buyerSeller.state
                            Case "BUYER4ZIP"
                                If bsinfob4 Is Nothing Then
                                    bsinfob4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob4 Is Nothing Then
                                        bsinfob4 = New ccLink.BSINFO()
                                        bsinfob4.BSFLAG = "B"
                                        bsinfob4.BSORDER = 4
                                    End If
                                End If
                                bsinfob4.BSZIP = buyerSeller.zip
                            Case "BUYER4EMAIL"
                                If bsinfob4 Is Nothing Then
                                    bsinfob4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob4 Is Nothing Then
                                        bsinfob4 = New ccLink.BSINFO()
                                        bsinfob4.BSFLAG = "B"
                                        bsinfob4.BSORDER = 4
                                    End If
                                End If
                                bsinfob4.BSEMAIL1 = buyerSeller.email
                            Case "BUYER4BSPHONE1"
                                If bsinfob4 Is Nothing Then
                                    bsinfob4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob4 Is Nothing Then
                                        bsinfob4 = New ccLink.BSINFO()
                                        bsinfob4.BSFLAG = "B"
                                        bsinfob4.BSORDER = 4
                                    End If
                                End If
                                bsinfob4.BSPHONE1 = buyerSeller.work
                            ' Buyer 5 uses the same pattern, keyed by BSFLAG "B" and BSORDER 5. A
                            ' buyer code above 5 has no Case and is ignored.
                            Case "BUYER5"
                                ' Codes are matched whole, so BUYER5 does not also match
                                ' BUYER5ADDRESS or any longer code. Each row runs at most one
                                ' branch.
                                If bsinfob5 Is Nothing Then
                                    bsinfob5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob5 Is Nothing Then
                                        bsinfob5 = New ccLink.BSINFO()
                                        bsinfob5.BSFLAG = "B"
                                        bsinfob5.BSORDER = 5
                                    End If
                                End If
                                bsinfob5.BSFIRST = buyerSeller.firstName
                                bsinfob5.BSMIDDLE = buyerSeller.middleName
                                bsinfob5.BSLASTNAME = buyerSeller.lastName
                                bsinfob5.BSSUFFIX = buyerSeller.suffixName
                                bsinfob5.BSNAME = buyerSeller.fullName
                            Case "BUYER5ADDRESS"
                                If bsinfob5 Is Nothing Then
                                    bsinfob5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob5 Is Nothing Then
                                        bsinfob5 = New ccLink.BSINFO()
                                        bsinfob5.BSFLAG = "B"
                                        bsinfob5.BSORDER = 5
                                    End If
                                End If
                                bsinfob5.BSSTREET = buyerSeller.street
                            Case "BUYER5CITY"
                                If bsinfob5 Is Nothing Then
                                    bsinfob5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob5 Is Nothing Then
                                        bsinfob5 = New ccLink.BSINFO()
                                        bsinfob5.BSFLAG = "B"
                                        bsinfob5.BSORDER = 5
                                    End If
                                End If
                                bsinfob5.BSCITY = buyerSeller.city
                            Case "BUYER5STATE"
                                If bsinfob5 Is Nothing Then
                                    bsinfob5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob5 Is Nothing Then
                                        bsinfob5 = New ccLink.BSINFO()
                                        bsinfob5.BSFLAG = "B"
                                        bsinfob5.BSORDER = 5
                                    End If
                                End If
                                bsinfob5.BSSTATE = buyerSeller.state
                            Case "BUYER5ZIP"
                                If bsinfob5 Is Nothing Then
                                    bsinfob5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob5 Is Nothing Then
                                        bsinfob5 = New ccLink.BSINFO()
                                        bsinfob5.BSFLAG = "B"
                                        bsinfob5.BSORDER = 5
                                    End If
                                End If
                                bsinfob5.BSZIP = buyerSeller.zip
                            Case "BUYER5EMAIL"
                                If bsinfob5 Is Nothing Then
                                    bsinfob5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob5 Is Nothing Then
                                        bsinfob5 = New ccLink.BSINFO()
                                        bsinfob5.BSFLAG = "B"
                                        bsinfob5.BSORDER = 5
                                    End If
                                End If
                                bsinfob5.BSEMAIL1 = buyerSeller.email
                            Case "BUYER5BSPHONE1"
                                If bsinfob5 Is Nothing Then
                                    bsinfob5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "B" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfob5 Is Nothing Then
                                        bsinfob5 = New ccLink.BSINFO()
                                        bsinfob5.BSFLAG = "B"
                                        bsinfob5.BSORDER = 5
                                    End If
                                End If
                                bsinfob5.BSPHONE1 = buyerSeller.work
                            ' Seller slots use BSFLAG "S" with the same orders 1 to 5. The guard
                            ' and the field copies match the buyer branches.
                            Case "SELLER1"
                                ' The seller 1 lookup is the buyer 1 lookup with "S" in place of
                                ' "B". A stored record whose BSFLAG holds any value other than "B"
                                ' or "S" is never found by any branch.
                                If bsinfos1 Is Nothing Then
                                    bsinfos1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos1 Is Nothing Then
                                        bsinfos1 = New ccLink.BSINFO()
                                        bsinfos1.BSFLAG = "S"
                                        bsinfos1.BSORDER = 1
                                    End If
                                End If
                                ' Sellers take their names from the same buyerSeller fields as
                                ' buyers. The B or S flag on the slot is the only thing that
                                ' decides which party receives them.
                                bsinfos1.BSFIRST = buyerSeller.firstName
                                bsinfos1.BSMIDDLE = buyerSeller.middleName
                                bsinfos1.BSLASTNAME = buyerSeller.lastName
                                bsinfos1.BSSUFFIX = buyerSeller.suffixName
                                bsinfos1.BSNAME = buyerSeller.fullName
                            ' Worked case: checked rows SELLER1ADDRESS, SELLER1CITY and RLT1NAME,
                            ' with no stored S/1 record. The address row builds S/1 and sets
                            ' BSSTREET, the city row adds BSCITY and the agent row sets
                            ' titleUpdate. After the loop the master is saved, then S/1, and no
                            ' buyer slot is saved.
                            Case "SELLER1ADDRESS"
                                If bsinfos1 Is Nothing Then
                                    bsinfos1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos1 Is Nothing Then
                                        bsinfos1 = New ccLink.BSINFO()
                                        bsinfos1.BSFLAG = "S"
                                        bsinfos1.BSORDER = 1
                                    End If
                                End If
                                bsinfos1.BSSTREET = buyerSeller.street
                            Case "SELLER1CITY"
                                If bsinfos1 Is Nothing Then
                                    bsinfos1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos1 Is Nothing Then
                                        bsinfos1 = New ccLink.BSINFO()
                                        bsinfos1.BSFLAG = "S"
                                        bsinfos1.BSORDER = 1
                                    End If
                                End If
                                bsinfos1.BSCITY = buyerSeller.city
                            Case "SELLER1STATE"
                                If bsinfos1 Is Nothing Then
                                    bsinfos1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos1 Is Nothing Then
                                        bsinfos1 = New ccLink.BSINFO()
                                        bsinfos1.BSFLAG = "S"
                                        bsinfos1.BSORDER = 1
                                    End If
                                End If
                                bsinfos1.BSSTATE = buyerSeller.state
                            Case "SELLER1ZIP"
                                If bsinfos1 Is Nothing Then
                                    bsinfos1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos1 Is Nothing Then
                                        bsinfos1 = New ccLink.BSINFO()
                                        bsinfos1.BSFLAG = "S"
                                        bsinfos1.BSORDER = 1
                                    End If
                                End If
                                bsinfos1.BSZIP = buyerSeller.zip
                            Case "SELLER1EMAIL"
                                If bsinfos1 Is Nothing Then
                                    bsinfos1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos1 Is Nothing Then
                                        bsinfos1 = New ccLink.BSINFO()
                                        bsinfos1.BSFLAG = "S"
                                        bsinfos1.BSORDER = 1
                                    End If
                                End If
                                bsinfos1.BSEMAIL1 = buyerSeller.email
                            ' For seller 1 the phone code is SELLER1BSPHONE1, and the number goes
                            ' into BSPHONE1.
                            Case "SELLER1BSPHONE1"
                                If bsinfos1 Is Nothing Then
                                    bsinfos1 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 1).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos1 Is Nothing Then
                                        bsinfos1 = New ccLink.BSINFO()
                                        bsinfos1.BSFLAG = "S"
                                        bsinfos1.BSORDER = 1
                                    End If
                                End If
                                ' The seller 1 phone, like every phone branch, takes
                                ' buyerSeller.work. No branch here reads any other phone value
                                ' from buyerSeller.
                                bsinfos1.BSPHONE1 = buyerSeller.work
                            ' Seller 2 uses the same pattern, keyed by BSFLAG "S" and BSORDER 2.
                            Case "SELLER2"
                                If bsinfos2 Is Nothing Then
                                    bsinfos2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos2 Is Nothing Then
                                        bsinfos2 = New ccLink.BSINFO()
                                        bsinfos2.BSFLAG = "S"
                                        bsinfos2.BSORDER = 2
                                    End If
                                End If
                                bsinfos2.BSFIRST = buyerSeller.firstName
                                bsinfos2.BSMIDDLE = buyerSeller.middleName
                                bsinfos2.BSLASTNAME = buyerSeller.lastName
                                bsinfos2.BSSUFFIX = buyerSeller.suffixName
                                bsinfos2.BSNAME = buyerSeller.fullName
                            Case "SELLER2ADDRESS"
                                If bsinfos2 Is Nothing Then
                                    bsinfos2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos2 Is Nothing Then
                                        bsinfos2 = New ccLink.BSINFO()
                                        bsinfos2.BSFLAG = "S"
                                        bsinfos2.BSORDER = 2
                                    End If
                                End If
                                bsinfos2.BSSTREET = buyerSeller.street
                            Case "SELLER2CITY"
                                If bsinfos2 Is Nothing Then
                                    bsinfos2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos2 Is Nothing Then
                                        bsinfos2 = New ccLink.BSINFO()
                                        bsinfos2.BSFLAG = "S"
                                        bsinfos2.BSORDER = 2
                                    End If
                                End If
                                bsinfos2.BSCITY = buyerSeller.city
                            Case "SELLER2STATE"
                                If bsinfos2 Is Nothing Then
                                    bsinfos2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos2 Is Nothing Then
                                        bsinfos2 = New ccLink.BSINFO()
                                        bsinfos2.BSFLAG = "S"
                                        bsinfos2.BSORDER = 2
                                    End If
                                End If
                                ' SELLER2STATE overwrites BSSTATE even when buyerSeller.state is
                                ' empty, so accepting it can clear a stored state.
                                bsinfos2.BSSTATE = buyerSeller.state
                            Case "SELLER2ZIP"
                                If bsinfos2 Is Nothing Then
                                    bsinfos2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos2 Is Nothing Then
                                        bsinfos2 = New ccLink.BSINFO()
                                        bsinfos2.BSFLAG = "S"
                                        bsinfos2.BSORDER = 2
                                    End If
                                End If
                                bsinfos2.BSZIP = buyerSeller.zip
                            Case "SELLER2EMAIL"
                                If bsinfos2 Is Nothing Then
                                    bsinfos2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos2 Is Nothing Then
                                        bsinfos2 = New ccLink.BSINFO()
                                        bsinfos2.BSFLAG = "S"
                                        bsinfos2.BSORDER = 2
                                    End If
                                End If
                                bsinfos2.BSEMAIL1 = buyerSeller.email
                            ' This code carries the suffix PHONE2, yet it still writes BSPHONE1. A
                            ' row coded SELLER2BSPHONE1 would match no Case.
                            Case "SELLER2BSPHONE2"
                                If bsinfos2 Is Nothing Then
                                    bsinfos2 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 2).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos2 Is Nothing Then
                                        bsinfos2 = New ccLink.BSINFO()
                                        bsinfos2.BSFLAG = "S"
                                        bsinfos2.BSORDER = 2
                                    End If
                                End If
                                ' Whichever seller phone code matches, the work number lands in
                                ' BSPHONE1. That makes BSPHONE1 the only BSINFO phone field any
                                ' branch writes.
                                bsinfos2.BSPHONE1 = buyerSeller.work
                            ' Seller 3 uses the same pattern, keyed by BSFLAG "S" and BSORDER 3.
                            Case "SELLER3"
                                ' Worked case: with rows SELLER3 and SELLER3BSPHONE3 checked and a
                                ' stored S/3 record, the lookup returns that record. The names are
                                ' overwritten, BSPHONE1 takes the work number, and that one record
                                ' is saved after the loop.
                                If bsinfos3 Is Nothing Then
                                    bsinfos3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos3 Is Nothing Then
                                        bsinfos3 = New ccLink.BSINFO()
                                        bsinfos3.BSFLAG = "S"
                                        bsinfos3.BSORDER = 3
                                    End If
                                End If
                                bsinfos3.BSFIRST = buyerSeller.firstName
                                bsinfos3.BSMIDDLE = buyerSeller.middleName
                                bsinfos3.BSLASTNAME = buyerSeller.lastName
                                bsinfos3.BSSUFFIX = buyerSeller.suffixName
                                bsinfos3.BSNAME = buyerSeller.fullName
                            Case "SELLER3ADDRESS"
                                If bsinfos3 Is Nothing Then
                                    bsinfos3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos3 Is Nothing Then
                                        bsinfos3 = New ccLink.BSINFO()
                                        bsinfos3.BSFLAG = "S"
                                        bsinfos3.BSORDER = 3
                                    End If
                                End If
                                bsinfos3.BSSTREET = buyerSeller.street
                            Case "SELLER3CITY"
                                If bsinfos3 Is Nothing Then
                                    bsinfos3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos3 Is Nothing Then
                                        bsinfos3 = New ccLink.BSINFO()
                                        bsinfos3.BSFLAG = "S"
                                        bsinfos3.BSORDER = 3
                                    End If
                                End If
                                bsinfos3.BSCITY = buyerSeller.city
                            Case "SELLER3STATE"
                                If bsinfos3 Is Nothing Then
                                    bsinfos3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos3 Is Nothing Then
                                        bsinfos3 = New ccLink.BSINFO()
                                        bsinfos3.BSFLAG = "S"
                                        bsinfos3.BSORDER = 3
                                    End If
                                End If
                                bsinfos3.BSSTATE = buyerSeller.state
                            Case "SELLER3ZIP"
                                If bsinfos3 Is Nothing Then
                                    bsinfos3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos3 Is Nothing Then
                                        bsinfos3 = New ccLink.BSINFO()
                                        bsinfos3.BSFLAG = "S"
                                        bsinfos3.BSORDER = 3
                                    End If
                                End If
                                bsinfos3.BSZIP = buyerSeller.zip
                            Case "SELLER3EMAIL"
                                If bsinfos3 Is Nothing Then
                                    bsinfos3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos3 Is Nothing Then
                                        bsinfos3 = New ccLink.BSINFO()
                                        bsinfos3.BSFLAG = "S"
                                        bsinfos3.BSORDER = 3
                                    End If
                                End If
                                bsinfos3.BSEMAIL1 = buyerSeller.email
                            ' Matched only by the code SELLER3BSPHONE3. The value goes into
                            ' BSPHONE1.
                            Case "SELLER3BSPHONE3"
                                If bsinfos3 Is Nothing Then
                                    bsinfos3 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 3).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos3 Is Nothing Then
                                        bsinfos3 = New ccLink.BSINFO()
                                        bsinfos3.BSFLAG = "S"
                                        bsinfos3.BSORDER = 3
                                    End If
                                End If
                                bsinfos3.BSPHONE1 = buyerSeller.work
                            ' Seller 4 uses the same pattern, keyed by BSFLAG "S" and BSORDER 4.
                            Case "SELLER4"
                                If bsinfos4 Is Nothing Then
                                    bsinfos4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos4 Is Nothing Then
                                        bsinfos4 = New ccLink.BSINFO()
                                        bsinfos4.BSFLAG = "S"
                                        bsinfos4.BSORDER = 4
                                    End If
                                End If
                                bsinfos4.BSFIRST = buyerSeller.firstName
                                bsinfos4.BSMIDDLE = buyerSeller.middleName
                                bsinfos4.BSLASTNAME = buyerSeller.lastName
                                bsinfos4.BSSUFFIX = buyerSeller.suffixName
                                bsinfos4.BSNAME = buyerSeller.fullName
                            Case "SELLER4ADDRESS"
                                If bsinfos4 Is Nothing Then
                                    bsinfos4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos4 Is Nothing Then
                                        bsinfos4 = New ccLink.BSINFO()
                                        bsinfos4.BSFLAG = "S"
                                        bsinfos4.BSORDER = 4
                                    End If
                                End If
                                bsinfos4.BSSTREET = buyerSeller.street
                            Case "SELLER4CITY"
                                If bsinfos4 Is Nothing Then
                                    bsinfos4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos4 Is Nothing Then
                                        bsinfos4 = New ccLink.BSINFO()
                                        bsinfos4.BSFLAG = "S"
                                        bsinfos4.BSORDER = 4
                                    End If
                                End If
                                bsinfos4.BSCITY = buyerSeller.city
                            Case "SELLER4STATE"
                                If bsinfos4 Is Nothing Then
                                    bsinfos4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos4 Is Nothing Then
                                        bsinfos4 = New ccLink.BSINFO()
                                        bsinfos4.BSFLAG = "S"
                                        bsinfos4.BSORDER = 4
                                    End If
                                End If
                                bsinfos4.BSSTATE = buyerSeller.state
                            Case "SELLER4ZIP"
                                If bsinfos4 Is Nothing Then
                                    bsinfos4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos4 Is Nothing Then
                                        bsinfos4 = New ccLink.BSINFO()
                                        bsinfos4.BSFLAG = "S"
                                        bsinfos4.BSORDER = 4
                                    End If
                                End If
                                bsinfos4.BSZIP = buyerSeller.zip
                            Case "SELLER4EMAIL"
                                If bsinfos4 Is Nothing Then
                                    bsinfos4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos4 Is Nothing Then
                                        bsinfos4 = New ccLink.BSINFO()
                                        bsinfos4.BSFLAG = "S"
                                        bsinfos4.BSORDER = 4
                                    End If
                                End If
                                bsinfos4.BSEMAIL1 = buyerSeller.email
                            ' Matched only by the code SELLER4BSPHONE4. The value goes into
                            ' BSPHONE1.
                            Case "SELLER4BSPHONE4"
                                If bsinfos4 Is Nothing Then
                                    bsinfos4 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 4).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos4 Is Nothing Then
                                        bsinfos4 = New ccLink.BSINFO()
                                        bsinfos4.BSFLAG = "S"
                                        bsinfos4.BSORDER = 4
                                    End If
                                End If
                                bsinfos4.BSPHONE1 = buyerSeller.work
                            ' Seller 5 uses the same pattern, keyed by BSFLAG "S" and BSORDER 5.
                            Case "SELLER5"
                                ' Seller 5 is the highest seller order handled. A code such as
                                ' SELLER6 has no branch and is ignored like any other unknown
                                ' code.
                                If bsinfos5 Is Nothing Then
                                    bsinfos5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos5 Is Nothing Then
                                        bsinfos5 = New ccLink.BSINFO()
                                        bsinfos5.BSFLAG = "S"
                                        bsinfos5.BSORDER = 5
                                    End If
                                End If
                                bsinfos5.BSFIRST = buyerSeller.firstName
                                bsinfos5.BSMIDDLE = buyerSeller.middleName
                                bsinfos5.BSLASTNAME = buyerSeller.lastName
                                bsinfos5.BSSUFFIX = buyerSeller.suffixName
                                bsinfos5.BSNAME = buyerSeller.fullName
                            Case "SELLER5ADDRESS"
                                If bsinfos5 Is Nothing Then
                                    bsinfos5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos5 Is Nothing Then
                                        bsinfos5 = New ccLink.BSINFO()
                                        bsinfos5.BSFLAG = "S"
                                        bsinfos5.BSORDER = 5
                                    End If
                                End If
                                bsinfos5.BSSTREET = buyerSeller.street
                            Case "SELLER5CITY"
                                If bsinfos5 Is Nothing Then
                                    bsinfos5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos5 Is Nothing Then
                                        bsinfos5 = New ccLink.BSINFO()
                                        bsinfos5.BSFLAG = "S"
                                        bsinfos5.BSORDER = 5
                                    End If
                                End If
                                bsinfos5.BSCITY = buyerSeller.city
                            Case "SELLER5STATE"
                                If bsinfos5 Is Nothing Then
                                    bsinfos5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos5 Is Nothing Then
                                        bsinfos5 = New ccLink.BSINFO()
                                        bsinfos5.BSFLAG = "S"
                                        bsinfos5.BSORDER = 5
                                    End If
                                End If
                                bsinfos5.BSSTATE = buyerSeller.state
                            Case "SELLER5ZIP"
                                If bsinfos5 Is Nothing Then
                                    bsinfos5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos5 Is Nothing Then
                                        bsinfos5 = New ccLink.BSINFO()
                                        bsinfos5.BSFLAG = "S"
                                        bsinfos5.BSORDER = 5
                                    End If
                                End If
                                bsinfos5.BSZIP = buyerSeller.zip
                            Case "SELLER5EMAIL"
                                If bsinfos5 Is Nothing Then
                                    bsinfos5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos5 Is Nothing Then
                                        bsinfos5 = New ccLink.BSINFO()
                                        bsinfos5.BSFLAG = "S"
                                        bsinfos5.BSORDER = 5
                                    End If
                                End If
                                bsinfos5.BSEMAIL1 = buyerSeller.email
                            ' Matched only by the code SELLER5BSPHONE5. The value goes into
                            ' BSPHONE1.
                            Case "SELLER5BSPHONE5"
                                If bsinfos5 Is Nothing Then
                                    bsinfos5 = ccFile.BSInfo.Where(Function(bs) bs.BSFLAG = "S" AndAlso bs.BSORDER = 5).Select(Function(bs) bs).SingleOrDefault()

                                    If bsinfos5 Is Nothing Then
                                        bsinfos5 = New ccLink.BSINFO()
                                        bsinfos5.BSFLAG = "S"
                                        bsinfos5.BSORDER = 5
                                    End If
                                End If
                                ' This is the last party branch. After it only the agent codes
                                ' remain, and the BSINFO slots are not touched again until the
                                ' saves.
                                bsinfos5.BSPHONE1 = buyerSeller.work
                            ' Agent fields live on the master record, not in BSINFO. Unlike the
                            ' buyer and seller rows, they take the row's New cell value directly,
                            ' and each one sets titleUpdate so the master record is saved below.
                            Case "RLT2CONTCT"
                                ' The comparisons on Object values in this loop compile only with
                                ' Option Strict off. Here the cell's Object value is converted on
                                ' assignment when its type differs from the property's, and a
                                ' value that cannot be converted throws into the Catch before any
                                ' save.
                                ccFile.CCMaster.RLT2CONTCT = rowinfo.Cells("New").Value
                                ' titleUpdate only ever goes from False to True, so several
                                ' accepted agent rows still lead to a single master save.
                                titleUpdate = True
                            ' RLT1 and RLT2 codes write separate fields on the same master record.
                            ' Each has CONTCT, NAME, EMAIL and PHONE1 codes, which makes eight
                            ' agent codes in all.
                            Case "RLT1CONTCT"
                                ccFile.CCMaster.RLT1CONTCT = rowinfo.Cells("New").Value
                                titleUpdate = True
                            Case "RLT2NAME"
                                ccFile.CCMaster.RLT2NAME = rowinfo.Cells("New").Value
                                titleUpdate = True
                            Case "RLT1NAME"
                                ' Worked case: two checked rows both coded RLT1NAME, the first
                                ' with New "A" and the second with New "B", leave RLT1NAME as "B",
                                ' because the later row overwrites the earlier one on the same
                                ' master record.
                                ccFile.CCMaster.RLT1NAME = rowinfo.Cells("New").Value
                                titleUpdate = True
                            Case "RLT1EMAIL"
                                ' Unlike the party rows, an agent row stores the value in its own
                                ' New cell rather than one taken from buyerSeller.
                                ccFile.CCMaster.RLT1EMAIL = rowinfo.Cells("New").Value
                                titleUpdate = True
                            Case "RLT2EMAIL"
                                ccFile.CCMaster.RLT2EMAIL = rowinfo.Cells("New").Value
                                titleUpdate = True
                            Case "RLT1PHONE1"
                                ccFile.CCMaster.RLT1PHONE1 = rowinfo.Cells("New").Value
                                titleUpdate = True
                            Case "RLT2PHONE1"
                                ccFile.CCMaster.RLT2PHONE1 = rowinfo.Cells("New").Value
                                titleUpdate = True
                        End Select
                    End If
                Next

                ' Saves run in a fixed order: the master record first, then buyers 1 to 5, then
                ' sellers 1 to 5. A save that throws stops every later save, while the earlier
                ' ones stay written.
                If titleUpdate Then
                    ' The same args(2) and DbEngine are passed to every data access object in this
                    ' method, and args(1) is trimmed before every save.
                    Dim ccMasterDal As New CcMasterDAL(args(2), DbEngine)
                    ' If args(1) is Nothing, the Trim call throws before UpdateRecord runs. That
                    ' stops this save and every save after it.
                    ccMasterDal.UpdateRecord(ccFile.CCMaster, args(1).Trim())
                End If

                ' New records built in the loop and existing ones both go through UpdateRecord. A
                ' slot is non-Nothing only if at least one accepted row touched it.
                If bsinfob1 IsNot Nothing Then
                    ' A record built in the loop was never added to ccFile.BSInfo, so this call is
                    ' where it is handed to storage.
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfob1, args(1).Trim())
                End If

                ' A separate data access object is created for each slot, with the same arguments
                ' each time.
                If bsinfob2 IsNot Nothing Then
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfob2, args(1).Trim())
                End If

                ' The buyer slots are checked in order 1 to 5 and each one is saved on its own, so
                ' when only B/3 was touched just one buyer save runs.
                If bsinfob3 IsNot Nothing Then
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfob3, args(1).Trim())
                End If

                If bsinfob4 IsNot Nothing Then
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfob4, args(1).Trim())
                End If

                If bsinfob5 IsNot Nothing Then
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfob5, args(1).Trim())
                End If

                ' Seller saves follow all buyer saves.
                If bsinfos1 IsNot Nothing Then
                    ' Worked case: if the B/2 save throws, bsinfob3 to bsinfob5 and every seller
                    ' slot, this one included, are never saved, while the master and B/1 writes
                    ' already made stand.
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfos1, args(1).Trim())
                End If

                If bsinfos2 IsNot Nothing Then
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfos2, args(1).Trim())
                End If

                If bsinfos3 IsNot Nothing Then
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfos3, args(1).Trim())
                End If

                If bsinfos4 IsNot Nothing Then
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfos4, args(1).Trim())
                End If

                ' S/5 is the last save. Reaching the status check below means each of the eleven
                ' possible saves either ran without throwing or was skipped because its slot was
                ' never set.
                If bsinfos5 IsNot Nothing Then
                    Dim bsinfoDal As New BsInfoDAL(args(2), DbEngine)
                    bsinfoDal.UpdateRecord(bsinfos5, args(1).Trim())
                End If


                ' The partner response is marked only after every save above has returned without
                ' an exception. It also needs a non-empty Response and OrderId and a non-zero
                ' responseId. In VB a String that is Nothing compares equal to String.Empty, so
                ' Nothing counts as empty here.
                If Response <> String.Empty AndAlso OrderId <> String.Empty AndAlso responseId <> 0 Then
                    ' The Using block disposes the service client when the call returns. An
                    ' exception thrown here lands in the same Catch as a failed save.
                    Using teltenexClient As New TelteNexClient()
                        ' Sends the order, the master record's CCMasterID and ClientID, the
                        ' literal "NextDeal", False and the response id.
                        teltenexClient.SetTblTitlePartnerResponseStatusForThatResponse(OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, "NextDeal", False, responseId)
                    End Using
                End If

            Catch ex As Exception
                ' Any failure in the loop, a save or the service call ends up here. Only the
                ' message is shown, and any saves that had already finished are kept.
                MsgBox(ex.Message)
            End Try
        End Using

        ' These two lines sit outside the Try, so the refresh flag is set and the form closes
        ' after a success and after a failure alike.
        refreshscreen = True
        ' Closing comes after refreshscreen is set, so code that reads the flag once the form
        ' closes sees True. The form closes even when the message box reported a failure.
        Me.Close()

    End Sub
End Class
