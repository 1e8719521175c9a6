' Applies the checked rows of the differences grid to the records held in ccFile and then writes
' the changed records back through the data-access classes. The grid pass only changes objects in
' memory. It sets a flag per record group, or fills a buyer or seller slot variable, to mark what
' needs saving. The save phase then uses those markers to write master, properties, commit,
' lender, owner, buyer slots and seller slots, in that order. Up to three checked parcel texts
' follow. Shared state is ccFile, args, dbEngine, legal, resultReq and resultExc. After the saves,
' ccData.StartProgram is run with the same args and the form closes, whether or not saving
' succeeded.
Partial Public Class WFGDifferences
    Inherits Telerik.WinControls.UI.RadForm


    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click

        ' Each flag marks that at least one accepted row touched that record group, so only those
        ' groups are written after the loop.
        Dim updateMaster As Boolean = False
        ' Starts as False by the Boolean default, matching the explicit False on the other flags.
        Dim updateProperty As Boolean
        Dim updateCommit As Boolean = False
        Dim updateLender As Boolean = False
        Dim updateOwner As Boolean = False

        ' bss1 to bss4 hold the buyer records for orders 1 to 4, and bssA1 to bssA4 hold the
        ' seller records for orders 1 to 4. A slot stays Nothing unless one of its four name codes
        ' is accepted, and each non-Nothing slot gets one BsInfoDAL update after the loop.
        Dim bss1 As ccLink.BSINFO = Nothing
        Dim bss2 As ccLink.BSINFO = Nothing
        Dim bss3 As ccLink.BSINFO = Nothing
        Dim bss4 As ccLink.BSINFO = Nothing
        Dim bssA1 As ccLink.BSINFO = Nothing
        Dim bssA2 As ccLink.BSINFO = Nothing
        Dim bssA3 As ccLink.BSINFO = Nothing
        Dim bssA4 As ccLink.BSINFO = Nothing

        ' Working copy of the property array that grows when a property must be created.
        ' ccFile.Property is replaced by its array each time it grows, so the two stay in step.
        Dim properties As New List(Of ccLink.PROPERTY)

        ' The WaitCursor object lives through the grid pass, every save and the StartProgram call,
        ' and is disposed at End Using before the form closes.
        Using New WaitCursor

            ' Every read and save below shares this one Try. An exception in the grid loop skips
            ' all saves, while one during the saves keeps the earlier writes and skips the later
            ' ones. Either way the message is shown and the code after End Try still runs.
            Try
                ' Taken once, before any row is processed, so properties added below are appended
                ' after the ones already loaded.
                properties = ccFile.Property.ToList
                ' Rows are handled in grid order, so when two accepted rows carry the same code,
                ' the later row's value is the one left in the field.
                For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
                    ' Cell 0 is the row's accept check. Unchecked rows and rows with no New value
                    ' are ignored, and AndAlso stops before the New cell is read on an unchecked
                    ' row.
                    If row.Cells(0).Value = True AndAlso row.Cells("New").Value IsNot Nothing Then
                        ' A code that matches no Case has no effect. Each matched Case sets a
                        ' field and then a flag or slot variable, so the record it changed is
                        ' saved after the loop.
                        Select Case row.Cells("Code").Value.ToString
                            Case "COMMITNO"
                                ' The New cell's value is assigned with implicit conversion to the
                                ' field's type. A value that cannot be converted throws, and the
                                ' Catch then skips every save.
                                ccFile.TiCommit.COMMITNO = row.Cells("New").Value
                                updateCommit = True
                            Case "EFFECTIVEDATE"
                                If row.Cells("New").Value <> String.Empty Then

                                    'cc32 and cc31 used dates like this: 07-06-2016.something...just remove the something
                                    Dim dt = Convert.ToDateTime(row.Cells("New").Value.ToString.Replace(".", String.Empty))

                                    ' The date is parsed with the current culture after every "."
                                    ' is removed. For example, "07-06-2016 14:05:09." becomes
                                    ' 07-06-2016 14:05:09, giving EFFDATE 07/06/2016 with the time
                                    ' dropped. That is why only the date part is kept.
                                    ccFile.TiCommit.EFFDATE = dt.Date
                                    ' The time part goes into EFFTIME as the number read from its
                                    ' 24-hour HHmmss text. For example, 14:05:09 gives 140509,
                                    ' while 09:05:09 gives 90509 because the leading zero is lost
                                    ' in CInt. A value with no time part gives 0.
                                    ccFile.TiCommit.EFFTIME = CInt(dt.ToString("HHmmss"))
                                    updateCommit = True
                                End If
                            Case "LOANNO"
                                ' The four master codes share one flag, so accepting any of them
                                ' writes the whole CcMaster record once after the loop.
                                ccFile.CcMaster.LOANNO = row.Cells("New").Value
                                updateMaster = True
                            Case "LOANAMOUNT"
                                ccFile.CcMaster.LOANAMOUNT = row.Cells("New").Value
                                updateMaster = True
                            Case "SALESPRICE"
                                ccFile.CcMaster.SALESPRICE = row.Cells("New").Value
                                updateMaster = True
                            Case "TITLEVEST"
                                ccFile.CcMaster.TITLEVEST = row.Cells("New").Value
                                updateMaster = True
                            Case "ESTATETYP"
                                ' One estate type code feeds both the lender and the owner record,
                                ' and both flags are set so each is saved on its own.
                                ccFile.TiLender.ESTATETYP = row.Cells("New").Value
                                ccFile.TiOwner.ESTATETYP = row.Cells("New").Value
                                updateLender = True
                                updateOwner = True
                            Case "BBSFIRST1"
                                ' The nested If in the lambda is true only when BSFLAG is "B" and
                                ' BSORDER is 1. SingleOrDefault returns Nothing when no such
                                ' record exists and throws when more than one matches, which lands
                                ' in the Catch and skips all saves.
                                bss1 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 1, True, False), False)) 'Buyers are typically the first order
                                ' With no buyer of order 1 on file, a new record is made with flag
                                ' B and order 1 set, so the record saved after the loop carries
                                ' that flag and order.
                                If bss1 Is Nothing Then
                                    bss1 = New ccLink.BSINFO
                                    bss1.BSFLAG = "B"
                                    bss1.BSORDER = 1
                                End If
                                ' Only the field named by the code is set here. On a found record,
                                ' the other name fields keep the values they already held.
                                bss1.BSFIRST = row.Cells("New").Value
                            Case "BBSMIDDLE1"
                                bss1 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 1, True, False), False))
                                If bss1 Is Nothing Then
                                    bss1 = New ccLink.BSINFO
                                    bss1.BSFLAG = "B"
                                    bss1.BSORDER = 1
                                End If
                                bss1.BSMIDDLE = row.Cells("New").Value
                            Case "BBSLASTNAME1"
                                bss1 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 1, True, False), False))
                                If bss1 Is Nothing Then
                                    bss1 = New ccLink.BSINFO
                                    bss1.BSFLAG = "B"
                                    bss1.BSORDER = 1
                                End If
                                bss1.BSLASTNAME = row.Cells("New").Value
                            Case "BBSNAME1"
                                bss1 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 1, True, False), False))
                                If bss1 Is Nothing Then
                                    bss1 = New ccLink.BSINFO
                                    bss1.BSFLAG = "B"
                                    bss1.BSORDER = 1
                                End If
                                bss1.BSNAME = row.Cells("New").Value
                            Case "BBSFIRST2"
                                ' Second buyer slot: same lookup and creation as slot 1, matched
                                ' on BSORDER 2 and kept in bss2.
                                bss2 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 2, True, False), False)) 'Buyers are typically the first order
                                If bss2 Is Nothing Then
                                    bss2 = New ccLink.BSINFO
                                    bss2.BSFLAG = "B"
                                    bss2.BSORDER = 2 '1 =primary buyer, 2 =the 2nd buyer
                                End If
                                bss2.BSFIRST = row.Cells("New").Value
                            Case "BBSMIDDLE2"
                                bss2 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 2, True, False), False))
                                If bss2 Is Nothing Then
                                    bss2 = New ccLink.BSINFO
                                    bss2.BSFLAG = "B"
                                    bss2.BSORDER = 2
                                End If
                                bss2.BSMIDDLE = row.Cells("New").Value
                            Case "BBSLASTNAME2"
                                bss2 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 2, True, False), False))
                                If bss2 Is Nothing Then
                                    bss2 = New ccLink.BSINFO
                                    bss2.BSFLAG = "B"
                                    bss2.BSORDER = 2
                                End If
                                bss2.BSLASTNAME = row.Cells("New").Value
                            Case "BBSNAME2"
                                bss2 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 2, True, False), False))
                                If bss2 Is Nothing Then
                                    bss2 = New ccLink.BSINFO
                                    bss2.BSFLAG = "B"
                                    bss2.BSORDER = 2
                                End If
                                bss2.BSNAME = row.Cells("New").Value
                            Case "BBSFIRST3"
                                ' Third buyer slot, matched on BSORDER 3 and kept in bss3.
                                bss3 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 3, True, False), False)) 'Buyers are typically the first order
                                If bss3 Is Nothing Then
                                    bss3 = New ccLink.BSINFO
                                    bss3.BSFLAG = "B"
                                    bss3.BSORDER = 3 'I don't have explicit instructions, but I assume its 1 = primary buyer, 2 = the 2nd buyer, etc.
                                End If
                                bss3.BSFIRST = row.Cells("New").Value
                            Case "BBSMIDDLE3"
                                bss3 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 3, True, False), False))
                                If bss3 Is Nothing Then
                                    bss3 = New ccLink.BSINFO
                                    bss3.BSFLAG = "B"
                                    bss3.BSORDER = 3
                                End If
                                bss3.BSMIDDLE = row.Cells("New").Value
                            Case "BBSLASTNAME3"
                                bss3 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 3, True, False), False))
                                If bss3 Is Nothing Then
                                    bss3 = New ccLink.BSINFO
                                    bss3.BSFLAG = "B"
                                    bss3.BSORDER = 3
                                End If
                                bss3.BSLASTNAME = row.Cells("New").Value
                            Case "BBSNAME3"
                                bss3 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 3, True, False), False))
                                If bss3 Is Nothing Then
                                    bss3 = New ccLink.BSINFO
                                    bss3.BSFLAG = "B"
                                    bss3.BSORDER = 3
                                End If
                                bss3.BSNAME = row.Cells("New").Value
                            Case "BBSFIRST4"
                                ' Fourth buyer slot, matched on BSORDER 4. Buyer codes past 4 have
                                ' no Case and are ignored.
                                bss4 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 4, True, False), False)) 'Buyers are typically the first order
                                If bss4 Is Nothing Then
                                    bss4 = New ccLink.BSINFO
                                    bss4.BSFLAG = "B"
                                    bss4.BSORDER = 4
                                End If
                                bss4.BSFIRST = row.Cells("New").Value
                            Case "BBSMIDDLE4"
                                bss4 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 4, True, False), False))
                                If bss4 Is Nothing Then
                                    bss4 = New ccLink.BSINFO
                                    bss4.BSFLAG = "B"
                                    bss4.BSORDER = 4
                                End If
                                bss4.BSMIDDLE = row.Cells("New").Value

                            Case "BBSLASTNAME4"
                                bss4 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 4, True, False), False))
                                If bss4 Is Nothing Then
                                    bss4 = New ccLink.BSINFO
                                    bss4.BSFLAG = "B"
                                    bss4.BSORDER = 4
                                End If
                                bss4.BSLASTNAME = row.Cells("New").Value
                            Case "BBSNAME4"
                                bss4 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "B", If(bs.BSORDER = 4, True, False), False))
                                If bss4 Is Nothing Then
                                    bss4 = New ccLink.BSINFO
                                    bss4.BSFLAG = "B"
                                    bss4.BSORDER = 4
                                End If
                                bss4.BSNAME = row.Cells("New").Value

                            Case "SBSFIRST1"
                                ' Seller slots mirror the buyer slots but match BSFLAG "S". Order
                                ' 1 is kept in bssA1.
                                bssA1 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 1, True, False), False)) 'sellers are typically the first order
                                If bssA1 Is Nothing Then
                                    bssA1 = New ccLink.BSINFO
                                    bssA1.BSFLAG = "S"
                                    bssA1.BSORDER = 1
                                End If
                                bssA1.BSFIRST = row.Cells("New").Value
                            Case "SBSMIDDLE1"
                                bssA1 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 1, True, False), False))
                                If bssA1 Is Nothing Then
                                    bssA1 = New ccLink.BSINFO
                                    bssA1.BSFLAG = "S"
                                    bssA1.BSORDER = 1
                                End If
                                bssA1.BSMIDDLE = row.Cells("New").Value
                            Case "SBSLASTNAME1"
                                bssA1 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 1, True, False), False))
                                If bssA1 Is Nothing Then
                                    bssA1 = New ccLink.BSINFO
                                    bssA1.BSFLAG = "S"
                                    bssA1.BSORDER = 1
                                End If
                                bssA1.BSLASTNAME = row.Cells("New").Value
                            Case "SBSNAME1"
                                bssA1 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 1, True, False), False))
                                If bssA1 Is Nothing Then
                                    bssA1 = New ccLink.BSINFO
                                    bssA1.BSFLAG = "S"
                                    bssA1.BSORDER = 1
                                End If
                                bssA1.BSNAME = row.Cells("New").Value

                            Case "SBSFIRST2"
                                ' Second seller slot, matched on BSORDER 2 and kept in bssA2.
                                bssA2 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 2, True, False), False)) 'sellers are typically the first order
                                If bssA2 Is Nothing Then
                                    bssA2 = New ccLink.BSINFO
                                    bssA2.BSFLAG = "S"
                                    bssA2.BSORDER = 2
                                End If
                                bssA2.BSFIRST = row.Cells("New").Value
                            Case "SBSMIDDLE2"
                                bssA2 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 2, True, False), False))
                                If bssA2 Is Nothing Then
                                    bssA2 = New ccLink.BSINFO
                                    bssA2.BSFLAG = "S"
                                    bssA2.BSORDER = 2
                                End If
                                bssA2.BSMIDDLE = row.Cells("New").Value

                            Case "SBSLASTNAME2"
                                bssA2 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 2, True, False), False))
                                If bssA2 Is Nothing Then
                                    bssA2 = New ccLink.BSINFO
                                    bssA2.BSFLAG = "S"
                                    bssA2.BSORDER = 2
                                End If
                                bssA2.BSLASTNAME = row.Cells("New").Value
                            Case "SBSNAME2"
                                bssA2 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 2, True, False), False))
                                If bssA2 Is Nothing Then
                                    bssA2 = New ccLink.BSINFO
                                    bssA2.BSFLAG = "S"
                                    bssA2.BSORDER = 2
                                End If
                                bssA2.BSNAME = row.Cells("New").Value

                            Case "SBSFIRST3"
                                ' Third seller slot, matched on BSORDER 3 and kept in bssA3.
                                bssA3 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 3, True, False), False)) 'sellers are typically the first order
                                If bssA3 Is Nothing Then
                                    bssA3 = New ccLink.BSINFO
                                    bssA3.BSFLAG = "S"
                                    bssA3.BSORDER = 3
                                End If
                                bssA3.BSFIRST = row.Cells("New").Value
                            Case "SBSMIDDLE3"
                                bssA3 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 3, True, False), False))
                                If bssA3 Is Nothing Then
                                    bssA3 = New ccLink.BSINFO
                                    bssA3.BSFLAG = "S"
                                    bssA3.BSORDER = 3
                                End If
                                bssA3.BSMIDDLE = row.Cells("New").Value

                            Case "SBSLASTNAME3"
                                bssA3 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 3, True, False), False))
                                If bssA3 Is Nothing Then
                                    bssA3 = New ccLink.BSINFO
                                    bssA3.BSFLAG = "S"
                                    bssA3.BSORDER = 3
                                End If
                                bssA3.BSLASTNAME = row.Cells("New").Value
                            Case "SBSNAME3"
                                bssA3 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 3, True, False), False))
                                If bssA3 Is Nothing Then
                                    bssA3 = New ccLink.BSINFO
                                    bssA3.BSFLAG = "S"
                                    bssA3.BSORDER = 3
                                End If
                                bssA3.BSNAME = row.Cells("New").Value

                            Case "SBSFIRST4"
                                ' Fourth seller slot, matched on BSORDER 4. Seller codes past 4
                                ' have no Case and are ignored.
                                bssA4 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 4, True, False), False)) 'sellers are typically the first order
                                If bssA4 Is Nothing Then
                                    bssA4 = New ccLink.BSINFO
                                    bssA4.BSFLAG = "S"
                                    bssA4.BSORDER = 4
                                End If
                                bssA4.BSFIRST = row.Cells("New").Value
                            Case "SBSMIDDLE4"
                                bssA4 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 4, True, False), False))
                                If bssA4 Is Nothing Then
                                    bssA4 = New ccLink.BSINFO
                                    bssA4.BSFLAG = "S"
                                    bssA4.BSORDER = 4
                                End If
                                bssA4.BSMIDDLE = row.Cells("New").Value
                            Case "SBSLASTNAME4"
                                bssA4 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 4, True, False), False))
                                If bssA4 Is Nothing Then
                                    bssA4 = New ccLink.BSINFO
                                    bssA4.BSFLAG = "S"
                                    bssA4.BSORDER = 4
                                End If
                                bssA4.BSLASTNAME = row.Cells("New").Value
                            Case "SBSNAME4"
                                bssA4 = ccFile.BSInfo.SingleOrDefault(Function(bs) If(bs.BSFLAG = "S", If(bs.BSORDER = 4, True, False), False))
                                If bssA4 Is Nothing Then
                                    bssA4 = New ccLink.BSINFO
                                    bssA4.BSFLAG = "S"
                                    bssA4.BSORDER = 4
                                End If
                                bssA4.BSNAME = row.Cells("New").Value

                            Case "PROPSTREET1"
                                ' The first property is created only when none exist. It is
                                ' appended to the working list and the array is rebuilt from it,
                                ' so index 0 exists on the next line.
                                If ccFile.Property.Count = 0 Then
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End If
                                ' Property fields are set directly on the array element.
                                ' updateProperty then causes every property in the array to be
                                ' written after the loop.
                                ccFile.Property(0).PROPSTREET = row.Cells("New").Value
                                updateProperty = True
                            Case "PROPCITY1"
                                ' Same single-record creation as PROPSTREET1, so codes for
                                ' property 1 never add a second property.
                                If ccFile.Property.Count = 0 Then
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End If
                                ccFile.Property(0).PROPCITY = row.Cells("New").Value
                                updateProperty = True
                            Case "PROPSTATE1"
                                If ccFile.Property.Count = 0 Then
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End If
                                ccFile.Property(0).PROPSTATE = row.Cells("New").Value
                                updateProperty = True
                            Case "PROPZIP1"
                                If ccFile.Property.Count = 0 Then
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End If
                                ccFile.Property(0).PROPZIP = row.Cells("New").Value
                                updateProperty = True
                            Case "UNITNO1"
                                If ccFile.Property.Count = 0 Then
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End If
                                ccFile.Property(0).UNITNO = row.Cells("New").Value
                                updateProperty = True
                            Case "PARCELID1"
                                If ccFile.Property.Count = 0 Then
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End If
                                ccFile.Property(0).PARCELID = row.Cells("New").Value
                                updateProperty = True
                            Case "PROPCOUNTY1"
                                If ccFile.Property.Count = 0 Then
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End If
                                ccFile.Property(0).PROPCOUNTY = row.Cells("New").Value
                                updateProperty = True
                            Case "SHORTLEGAL1"
                                If ccFile.Property.Count = 0 Then
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End If
                                ccFile.Property(0).SHORTLEGAL = row.Cells("New").Value
                                updateProperty = True


                            Case "PROPSTREET2"
                                ' Blank properties are added here until index 1 exists.
                                While ccFile.Property.Count < 2
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End While
                                ' Traced: with no properties, the While runs twice and adds two
                                ' blank records; with one property it adds one; with two or more
                                ' it adds none. Index 1 therefore exists here.
                                ccFile.Property(1).PROPSTREET = row.Cells("New").Value
                                updateProperty = True
                            Case "PROPCITY2"
                                ' Same growth rule as PROPSTREET2, so a field of property 2 can be
                                ' accepted before or without its street.
                                While ccFile.Property.Count < 2
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End While
                                ccFile.Property(1).PROPCITY = row.Cells("New").Value
                                updateProperty = True
                            Case "PROPSTATE2"
                                While ccFile.Property.Count < 2
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End While
                                ccFile.Property(1).PROPSTATE = row.Cells("New").Value
                                updateProperty = True
                            Case "PROPZIP2"
                                While ccFile.Property.Count < 2
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End While
                                ccFile.Property(1).PROPZIP = row.Cells("New").Value
                                updateProperty = True
                            Case "UNITNO2"
                                While ccFile.Property.Count < 2
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End While
                                ccFile.Property(1).UNITNO = row.Cells("New").Value
                                updateProperty = True
                            Case "PARCELID2"
                                While ccFile.Property.Count < 2
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End While
                                ccFile.Property(1).PARCELID = row.Cells("New").Value
                                updateProperty = True
                            Case "PROPCOUNTY2"
                                While ccFile.Property.Count < 2
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End While
                                ccFile.Property(1).PROPCOUNTY = row.Cells("New").Value
                                updateProperty = True
                            Case "SHORTLEGAL2"
                                While ccFile.Property.Count < 2
                                    Dim pr As New ccLink.PROPERTY
                                    properties.Add(pr)
                                    ccFile.Property = properties.ToArray
                                End While
                                ccFile.Property(1).SHORTLEGAL = row.Cells("New").Value
                                updateProperty = True
                        End Select

                    End If


                Next

                ' Saves start only after the whole grid has been read, so a record touched by
                ' several rows is written once with all of its accepted values.
                If updateMaster = True Then
                    ' Every DAL here is built from args(2) and dbEngine, and every update or save
                    ' receives args(1) trimmed as its second argument.
                    Dim cmDal As New CcMasterDAL(args(2), dbEngine)
                    cmDal.UpdateRecord(ccFile.CcMaster, args(1).Trim)
                End If

                If updateProperty Then
                    ' Every property in the array is written, including ones no row touched and
                    ' blank ones added above, whenever any property code was accepted.
                    For Each propLoop In ccFile.Property
                        ' A separate PropertyDAL is made for each property in the loop.
                        Dim pDal As New PropertyDAL(args(2), dbEngine)
                        pDal.UpdateRecord(propLoop, args(1).Trim)
                    Next
                End If

                If updateCommit Then
                    ' Set by the commit number or effective date codes. An empty effective date
                    ' leaves this flag unchanged.
                    Dim tiCommitDAL As New TiCommitsDAL(args(2), dbEngine)
                    Dim result As String = tiCommitDAL.UpdateRecord(ccFile.TiCommit, args(1).Trim)
                End If

                ' Lender and owner are written by separate DALs, although in this method both
                ' flags are set together, by ESTATETYP alone.
                If updateLender Then
                    Dim lendersDal As New TiLendersDAL(args(2), dbEngine)
                    Dim result As String = lendersDal.UpdateRecord(ccFile.TiLender, args(1).Trim)
                End If

                If updateOwner Then
                    Dim ownersDal As New TiOwnersDAL(args(2), dbEngine)
                    Dim result As String = ownersDal.UpdateRecord(ccFile.TiOwner, args(1).Trim)
                End If


                'Buyer codes
                If bss1 IsNot Nothing Then
                    ' Each buyer slot is written with its own BsInfoDAL, in order 1 to 4, and only
                    ' if one of its codes was accepted.
                    Dim bs1Dal As New BsInfoDAL(args(2), dbEngine)
                    bs1Dal.UpdateRecord(bss1, args(1).Trim)
                End If
                If bss2 IsNot Nothing Then
                    Dim bs2Dal As New BsInfoDAL(args(2), dbEngine)
                    bs2Dal.UpdateRecord(bss2, args(1).Trim)
                End If
                If bss3 IsNot Nothing Then
                    Dim bs3Dal As New BsInfoDAL(args(2), dbEngine)
                    bs3Dal.UpdateRecord(bss3, args(1).Trim)
                End If
                If bss4 IsNot Nothing Then
                    Dim bs4Dal As New BsInfoDAL(args(2), dbEngine)
                    bs4Dal.UpdateRecord(bss4, args(1).Trim)
                End If


                'seller codes
                If bssA1 IsNot Nothing Then
                    ' Seller slots are written the same way, after all buyer slots.
                    Dim bssA1Dal As New BsInfoDAL(args(2), dbEngine)
                    bssA1Dal.UpdateRecord(bssA1, args(1).Trim)
                End If
                If bssA2 IsNot Nothing Then
                    Dim bssA2Dal As New BsInfoDAL(args(2), dbEngine)
                    bssA2Dal.UpdateRecord(bssA2, args(1).Trim)
                End If
                If bssA3 IsNot Nothing Then
                    Dim bssA3Dal As New BsInfoDAL(args(2), dbEngine)
                    bssA3Dal.UpdateRecord(bssA3, args(1).Trim)
                End If
                If bssA4 IsNot Nothing Then
                    Dim bssA4Dal As New BsInfoDAL(args(2), dbEngine)
                    bssA4Dal.UpdateRecord(bssA4, args(1).Trim)
                End If

                ' The tests run left to right under AndAlso. An empty or Nothing legal text fails
                ' the second test, since VB compares Nothing equal to an empty string, and Count >
                ' 0 is checked before Property(0) is read.
                If uxLegalCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On AndAlso legal <> String.Empty AndAlso ccFile.Property.Count > 0 AndAlso ccFile.Property(0).PROPIDENT IsNot Nothing Then
                    'Save the legal
                    Dim parcel As New ccLink.PARCEL
                    ' Each of the three texts is saved under its own TYPECODE against the first
                    ' property's PROPIDENT: legal as LGL, resultReq as CAR and resultExc as CE.
                    parcel.TYPECODE = "LGL"
                    ' This needs at least one property whose PROPIDENT is set, so the text is
                    ' skipped otherwise.
                    parcel.PROPID = ccFile.Property(0).PROPIDENT
                    parcel.TEXT = legal
                    Dim parcelDal As New ParcelDAL(args(2), dbEngine)
                    ' PROPID.Value is read only after the condition above has made sure PROPIDENT
                    ' is set. SaveParcel receives the property id and type code as separate
                    ' arguments as well as inside the parcel.
                    Dim result As String = parcelDal.SaveParcel(parcel, args(1).Trim, parcel.PROPID.Value, parcel.TYPECODE)
                End If

                ' Same guards as the legal text, using the requirements checkbox and resultReq.
                If uxRequirementsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On AndAlso resultReq <> String.Empty AndAlso ccFile.Property.Count > 0 AndAlso ccFile.Property(0).PROPIDENT IsNot Nothing Then
                    Dim parcel As New ccLink.PARCEL
                    parcel.TYPECODE = "CAR"
                    parcel.PROPID = ccFile.Property(0).PROPIDENT
                    parcel.TEXT = resultReq
                    Dim parcelDal As New ParcelDAL(args(2), dbEngine)
                    Dim result As String = parcelDal.SaveParcel(parcel, args(1).Trim, parcel.PROPID.Value, parcel.TYPECODE)
                End If

                ' Same guards again, using the exceptions checkbox and resultExc.
                If uxExceptionsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On AndAlso resultExc <> String.Empty AndAlso ccFile.Property.Count > 0 AndAlso ccFile.Property(0).PROPIDENT IsNot Nothing Then
                    Dim parcel As New ccLink.PARCEL
                    parcel.TYPECODE = "CE"
                    parcel.PROPID = ccFile.Property(0).PROPIDENT
                    parcel.TEXT = resultExc
                    Dim parcelDal As New ParcelDAL(args(2), dbEngine)
                    Dim result As String = parcelDal.SaveParcel(parcel, args(1).Trim, parcel.PROPID.Value, parcel.TYPECODE)
                End If
            Catch ex As Exception
                ' Only ex.Message is shown, so the user is not told which records were already
                ' written before the failure.
                System.Windows.Forms.MessageBox.Show("Not all changes could be saved." & Environment.NewLine & ex.Message)
            End Try


            'Need to update the summary file with the title officer, and other items
            Dim dataProgram As New ccData
            ' Runs after End Try, so it runs whether the saves succeeded or not. It receives
            ' Nothing as its first argument and the form's args unchanged.
            dataProgram.StartProgram(Nothing, args)
        End Using


        'End of all above...close this window so we go back to data entry.
        Me.Close()
    End Sub

End Class
