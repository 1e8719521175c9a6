' Takes the grid rows the user has ticked and copies their new values into the loaded file record
' `ccFile`, then writes the changed tables back through the DAL classes and closes the form.
' Accepting runs in two phases. First, one pass over the grid fills the in-memory records and sets
' a flag for each table group. Then the database writes run in a fixed order, followed by the
' optional legal, exception and requirement parcels and a status call for the first response.
' Cancel closes the form with nothing written. Select All and Unselect All only flip the tick
' column that Accept reads.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Imports welteTix.general_Misc_Functions
Imports TXTextControl

Partial Public Class TitleWaveDifferences
    Inherits RadForm

#Region "Update Changes"
    ''' <summary>
    ''' Works in two phases. The loop over the grid only changes in-memory objects and sets flags,
    ''' and the writes start after the loop ends. A table touched by many rows is therefore written
    ''' once. A grid value that fails during the loop stops the method before any database call.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        ' The `Using` block restores the cursor on every way out, including the `Return` in the
        ' `Catch`.
        Using New WaitCursor
            ' One `BSINFO` and one `BSCORP` slot for each buyer and seller position 1 to 4. A slot
            ' stays `Nothing` unless its row was ticked, and only filled slots are written later.
            Dim bsInforecord1 As BSINFO = Nothing
            Dim bsInforecord2 As BSINFO = Nothing
            Dim bsInforecord3 As BSINFO = Nothing
            Dim bsInforecord4 As BSINFO = Nothing
            Dim bscorprecord1 As BSCORP = Nothing
            Dim bscorprecord2 As BSCORP = Nothing
            Dim bscorprecord3 As BSCORP = Nothing
            Dim bscorprecord4 As BSCORP = Nothing
            Dim bsInforecordS1 As BSINFO = Nothing
            Dim bsInforecordS2 As BSINFO = Nothing
            Dim bsInforecordS3 As BSINFO = Nothing
            Dim bsInforecordS4 As BSINFO = Nothing
            Dim bscorprecordS1 As BSCORP = Nothing
            Dim bscorprecordS2 As BSCORP = Nothing
            Dim bscorprecordS3 As BSCORP = Nothing
            Dim bscorprecordS4 As BSCORP = Nothing

            ' Each flag gates one write after the loop. An untouched table is not written at all.
            Dim updateHappendCom As Boolean = False
            Dim updateHappendProp As Boolean = False
            Dim updateHappendLender As Boolean = False
            Dim updateHappendCommit As Boolean = False
            Try
                For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
                    ' Cell 0 is the tick column that Select All and Unselect All set. A ticked row
                    ' whose New cell is `Nothing` is still skipped.
                    If row.Cells(0).Value = True AndAlso row.Cells("New").Value IsNot Nothing Then
                        ' The "ns0:" prefix is removed before matching, so "ns0:COMMITNO" and
                        ' "COMMITNO" both select the commitment-number case.
                        Select Case row.Cells("Code").Value.ToString.Replace("ns0:", String.Empty)
                            Case "COMMITNO"
                                ' The New value goes straight onto the in-memory commitment record
                                ' by implicit conversion. The database sees it only when the
                                ' commitment write runs after the loop.
                                ccFile.TiCommit.COMMITNO = row.Cells("New").Value
                                updateHappendCommit = True
                            Case "ESTATETYPE"
                                ccFile.TiLender.ESTATETYP = row.Cells("New").Value
                                updateHappendLender = True
                            Case "EFFECTIVEDATE"
                                ' An empty New value leaves both `EFFDATE` and `EFFTIME` as they
                                ' were and does not set the commitment flag.
                                If row.Cells("New").Value <> String.Empty Then
                                    ' Periods are removed before parsing, so abbreviations ending
                                    ' in a period don't block the parse. A value that still can't
                                    ' be parsed throws into the Catch. Then nothing from this
                                    ' click is written, and the form stays open.
                                    Dim effDate As Date = Convert.ToDateTime(row.Cells("New").Value.ToString.Replace(".", String.Empty))
                                    ' The parsed value is split into two text fields. "HH" is a
                                    ' 24-hour clock, so a time of 2:30 PM gives `EFFTIME`
                                    ' "143000", and a value with no time part gives "000000".
                                    ccFile.TiCommit.EFFDATE = effDate.ToString("MM/dd/yyyy")
                                    ccFile.TiCommit.EFFTIME = effDate.ToString("HHmmss")
                                    updateHappendCommit = True
                                End If
                            Case "Buyer1"
                                ' Looks up the existing buyer-1 name record by flag and order.
                                ' `SingleOrDefault` throws when two records share that flag and
                                ' order, which lands in the `Catch` before any write.
                                bsInforecord1 = (From bs As ccLink.BSINFO In ccFile.BSInfo
                                                             Where bs.BSFLAG = "B" AndAlso bs.BSORDER = 1 Select bs).SingleOrDefault
                                ' With no match, a fresh record carrying only its flag and order
                                ' is built. It is not added to `ccFile.BSInfo`; it is passed
                                ' straight to `UpdateRecord` after the loop.
                                If bsInforecord1 Is Nothing Then
                                    bsInforecord1 = New BSINFO
                                    bsInforecord1.BSFLAG = "B"
                                    bsInforecord1.BSORDER = 1
                                End If

                                ' The company-name record is found or created the same way, keyed
                                ' by `CORPFLAG` and `CORPORDER`. It is always written together
                                ' with the matching name record.
                                bscorprecord1 = (From bs As ccLink.BSCORP In ccFile.Bscorp
                                                             Where bs.CORPFLAG = "B" AndAlso bs.CORPORDER = 1 Select bs).SingleOrDefault
                                If bscorprecord1 Is Nothing Then
                                    bscorprecord1 = New BSCORP
                                    bscorprecord1.CORPFLAG = "B"
                                    bscorprecord1.CORPORDER = 1
                                End If

                                ' The grid's New cell is not read for parties. The row only
                                ' decides whether position 1 is applied, and the names come from
                                ' `buyers(0)`. `buyers` must hold at least one entry, or the index
                                ' error goes to the `Catch`.
                                bsInforecord1.BSFIRST = buyers(0).BSFIRST
                                bsInforecord1.BSMIDDLE = buyers(0).BSMIDDLE
                                bsInforecord1.BSLASTNAME = buyers(0).BSLASTNAME
                                ' An empty `BSNAME` is treated as a person, built from the name
                                ' parts. For example, first "Ann", middle "" and last "Lee" trim
                                ' to "Ann" and then become "Ann Lee", and the company name is
                                ' cleared. Otherwise the record is marked type "C" and gets the
                                ' company name in both tables.
                                If buyers(0).BSNAME = String.Empty Then
                                    bsInforecord1.BSNAME = (bsInforecord1.BSFIRST + " " + bsInforecord1.BSMIDDLE).Trim()
                                    bsInforecord1.BSNAME = bsInforecord1.BSNAME + " " + bsInforecord1.BSLASTNAME
                                    bscorprecord1.CORPNAME = String.Empty
                                Else
                                    bsInforecord1.BSTYPE = "C"
                                    bsInforecord1.BSNAME = buyers(0).BSNAME
                                    bscorprecord1.CORPNAME = buyers(0).BSNAME
                                End If

                            ' Same steps as buyer 1, with order 2 and `buyers(1)`. The lookup,
                            ' creation and name rules match, so a change to one buyer case usually
                            ' belongs in all eight party cases.
                            Case "Buyer2"
                                bsInforecord2 = (From bs As ccLink.BSINFO In ccFile.BSInfo
                                                             Where bs.BSFLAG = "B" AndAlso bs.BSORDER = 2 Select bs).SingleOrDefault

                                If bsInforecord2 Is Nothing Then
                                    bsInforecord2 = New BSINFO
                                    bsInforecord2.BSFLAG = "B"
                                    bsInforecord2.BSORDER = 2
                                End If

                                bscorprecord2 = (From bs As ccLink.BSCORP In ccFile.Bscorp
                                                             Where bs.CORPFLAG = "B" AndAlso bs.CORPORDER = 2 Select bs).SingleOrDefault

                                If bscorprecord2 Is Nothing Then
                                    bscorprecord2 = New BSCORP
                                    bscorprecord2.CORPFLAG = "B"
                                    bscorprecord2.CORPORDER = 2
                                End If

                                bsInforecord2.BSFIRST = buyers(1).BSFIRST
                                bsInforecord2.BSMIDDLE = buyers(1).BSMIDDLE
                                bsInforecord2.BSLASTNAME = buyers(1).BSLASTNAME
                                If buyers(1).BSNAME = String.Empty Then
                                    bsInforecord2.BSNAME = (bsInforecord2.BSFIRST + " " + bsInforecord2.BSMIDDLE).Trim()
                                    bsInforecord2.BSNAME = bsInforecord2.BSNAME + " " + bsInforecord2.BSLASTNAME
                                    bscorprecord2.CORPNAME = String.Empty
                                Else
                                    bsInforecord2.BSTYPE = "C"
                                    bsInforecord2.BSNAME = buyers(1).BSNAME
                                    bscorprecord2.CORPNAME = buyers(1).BSNAME
                                End If
                            ' Buyer 3 uses order 3 and `buyers(2)`; `buyers` needs at least three
                            ' entries when this row is ticked.
                            Case "Buyer3"
                                bsInforecord3 = (From bs As ccLink.BSINFO In ccFile.BSInfo
                                                             Where bs.BSFLAG = "B" AndAlso bs.BSORDER = 3 Select bs).SingleOrDefault
                                If bsInforecord3 Is Nothing Then
                                    bsInforecord3 = New BSINFO
                                    bsInforecord3.BSFLAG = "B"
                                    bsInforecord3.BSORDER = 3
                                End If

                                bscorprecord3 = (From bs As ccLink.BSCORP In ccFile.Bscorp
                                                             Where bs.CORPFLAG = "B" AndAlso bs.CORPORDER = 3 Select bs).SingleOrDefault

                                If bscorprecord3 Is Nothing Then
                                    bscorprecord3 = New BSCORP
                                    bscorprecord3.CORPFLAG = "B"
                                    bscorprecord3.CORPORDER = 3
                                End If

                                bsInforecord3.BSFIRST = buyers(2).BSFIRST
                                bsInforecord3.BSMIDDLE = buyers(2).BSMIDDLE
                                bsInforecord3.BSLASTNAME = buyers(2).BSLASTNAME
                                If buyers(2).BSNAME = String.Empty Then
                                    bsInforecord3.BSNAME = (bsInforecord3.BSFIRST + " " + bsInforecord3.BSMIDDLE).Trim()
                                    bsInforecord3.BSNAME = bsInforecord3.BSNAME + " " + bsInforecord3.BSLASTNAME
                                    bscorprecord3.CORPNAME = String.Empty
                                Else
                                    bsInforecord3.BSTYPE = "C"
                                    bsInforecord3.BSNAME = buyers(2).BSNAME
                                    bscorprecord3.CORPNAME = buyers(2).BSNAME
                                End If
                            ' Buyer 4 uses order 4 and `buyers(3)`; `buyers` needs at least four
                            ' entries when this row is ticked.
                            Case "Buyer4"
                                bsInforecord4 = (From bs As ccLink.BSINFO In ccFile.BSInfo
                                                             Where bs.BSFLAG = "B" AndAlso bs.BSORDER = 4 Select bs).SingleOrDefault

                                If bsInforecord4 Is Nothing Then
                                    bsInforecord4 = New BSINFO
                                    bsInforecord4.BSFLAG = "B"
                                    bsInforecord4.BSORDER = 4
                                End If

                                bscorprecord4 = (From bs As ccLink.BSCORP In ccFile.Bscorp
                                                             Where bs.CORPFLAG = "B" AndAlso bs.CORPORDER = 4 Select bs).SingleOrDefault
                                If bscorprecord4 Is Nothing Then
                                    bscorprecord4 = New BSCORP
                                    bscorprecord4.CORPFLAG = "B"
                                    bscorprecord4.CORPORDER = 4
                                End If

                                bsInforecord4.BSFIRST = buyers(3).BSFIRST
                                bsInforecord4.BSMIDDLE = buyers(3).BSMIDDLE
                                bsInforecord4.BSLASTNAME = buyers(3).BSLASTNAME
                                If buyers(3).BSNAME = String.Empty Then
                                    bsInforecord4.BSNAME = (bsInforecord4.BSFIRST + " " + bsInforecord4.BSMIDDLE).Trim()
                                    bsInforecord4.BSNAME = bsInforecord4.BSNAME + " " + bsInforecord4.BSLASTNAME
                                    bscorprecord4.CORPNAME = String.Empty
                                Else
                                    bsInforecord4.BSTYPE = "C"
                                    bsInforecord4.BSNAME = buyers(3).BSNAME
                                    bscorprecord4.CORPNAME = buyers(3).BSNAME
                                End If
                            ' The seller cases repeat the buyer steps with flag "S" in both tables
                            ' and names from `sellers`. Seller n uses order n and `sellers(n -
                            ' 1)`.
                            Case "Seller1"
                                bsInforecordS1 = (From bs As ccLink.BSINFO In ccFile.BSInfo
                                                         Where bs.BSFLAG = "S" AndAlso bs.BSORDER = 1 Select bs).SingleOrDefault

                                If bsInforecordS1 Is Nothing Then
                                    bsInforecordS1 = New BSINFO
                                    bsInforecordS1.BSFLAG = "S"
                                    bsInforecordS1.BSORDER = 1
                                End If

                                bscorprecordS1 = (From bs As ccLink.BSCORP In ccFile.Bscorp
                                                             Where bs.CORPFLAG = "S" AndAlso bs.CORPORDER = 1 Select bs).SingleOrDefault
                                If bscorprecordS1 Is Nothing Then
                                    bscorprecordS1 = New BSCORP
                                    bscorprecordS1.CORPFLAG = "S"
                                    bscorprecordS1.CORPORDER = 1
                                End If

                                bsInforecordS1.BSFIRST = sellers(0).BSFIRST
                                bsInforecordS1.BSMIDDLE = sellers(0).BSMIDDLE
                                bsInforecordS1.BSLASTNAME = sellers(0).BSLASTNAME
                                If sellers(0).BSNAME = String.Empty Then
                                    bsInforecordS1.BSNAME = (bsInforecordS1.BSFIRST + " " + bsInforecordS1.BSMIDDLE).Trim()
                                    bsInforecordS1.BSNAME = bsInforecordS1.BSNAME + " " + bsInforecordS1.BSLASTNAME
                                    bscorprecordS1.CORPNAME = String.Empty
                                Else
                                    bsInforecordS1.BSTYPE = "C"
                                    bsInforecordS1.BSNAME = sellers(0).BSNAME
                                    bscorprecordS1.CORPNAME = sellers(0).BSNAME
                                End If

                            ' Seller 2 uses order 2 and `sellers(1)`.
                            Case "Seller2"
                                bsInforecordS2 = (From bs As ccLink.BSINFO In ccFile.BSInfo
                                                             Where bs.BSFLAG = "S" AndAlso bs.BSORDER = 2 Select bs).SingleOrDefault
                                If bsInforecordS2 Is Nothing Then
                                    bsInforecordS2 = New BSINFO
                                    bsInforecordS2.BSFLAG = "S"
                                    bsInforecordS2.BSORDER = 2
                                End If

                                bscorprecordS2 = (From bs As ccLink.BSCORP In ccFile.Bscorp
                                                             Where bs.CORPFLAG = "S" AndAlso bs.CORPORDER = 2 Select bs).SingleOrDefault
                                If bscorprecordS2 Is Nothing Then
                                    bscorprecordS2 = New BSCORP
                                    bscorprecordS2.CORPFLAG = "S"
                                    bscorprecordS2.CORPORDER = 2
                                End If

                                bsInforecordS2.BSFIRST = sellers(1).BSFIRST
                                bsInforecordS2.BSMIDDLE = sellers(1).BSMIDDLE
                                bsInforecordS2.BSLASTNAME = sellers(1).BSLASTNAME
                                If sellers(1).BSNAME = String.Empty Then
                                    bsInforecordS2.BSNAME = (bsInforecordS2.BSFIRST + " " + bsInforecordS2.BSMIDDLE).Trim()
                                    bsInforecordS2.BSNAME = bsInforecordS2.BSNAME + " " + bsInforecordS2.BSLASTNAME
                                    bscorprecordS2.CORPNAME = String.Empty
                                Else
                                    bsInforecordS2.BSTYPE = "C"
                                    bsInforecordS2.BSNAME = sellers(1).BSNAME
                                    bscorprecordS2.CORPNAME = sellers(1).BSNAME
                                End If

                            ' Seller 3 uses order 3 and `sellers(2)`.
                            Case "Seller3"
                                bsInforecordS3 = (From bs As ccLink.BSINFO In ccFile.BSInfo
                                                             Where bs.BSFLAG = "S" AndAlso bs.BSORDER = 3 Select bs).SingleOrDefault
                                If bsInforecordS3 Is Nothing Then
                                    bsInforecordS3 = New BSINFO
                                    bsInforecordS3.BSFLAG = "S"
                                    bsInforecordS3.BSORDER = 3
                                End If

                                bscorprecordS3 = (From bs As ccLink.BSCORP In ccFile.Bscorp
                                                             Where bs.CORPFLAG = "S" AndAlso bs.CORPORDER = 3 Select bs).SingleOrDefault

                                If bscorprecordS3 Is Nothing Then
                                    bscorprecordS3 = New BSCORP
                                    bscorprecordS3.CORPFLAG = "S"
                                    bscorprecordS3.CORPORDER = 3
                                End If

                                bsInforecordS3.BSFIRST = sellers(2).BSFIRST
                                bsInforecordS3.BSMIDDLE = sellers(2).BSMIDDLE
                                bsInforecordS3.BSLASTNAME = sellers(2).BSLASTNAME
                                If sellers(2).BSNAME = String.Empty Then
                                    bsInforecordS3.BSNAME = (bsInforecordS3.BSFIRST + " " + bsInforecordS3.BSMIDDLE).Trim()
                                    bsInforecordS3.BSNAME = bsInforecordS3.BSNAME + " " + bsInforecordS3.BSLASTNAME
                                    bscorprecordS3.CORPNAME = String.Empty
                                Else
                                    bsInforecordS3.BSTYPE = "C"
                                    bsInforecordS3.BSNAME = sellers(2).BSNAME
                                    bscorprecordS3.CORPNAME = sellers(2).BSNAME
                                End If
                            ' Seller 4 uses order 4 and `sellers(3)`.
                            Case "Seller4"
                                bsInforecordS4 = (From bs As ccLink.BSINFO In ccFile.BSInfo
                                                             Where bs.BSFLAG = "S" AndAlso bs.BSORDER = 4 Select bs).SingleOrDefault
                                If bsInforecordS4 Is Nothing Then
                                    bsInforecordS4 = New BSINFO
                                    bsInforecordS4.BSFLAG = "S"
                                    bsInforecordS4.BSORDER = 4
                                End If

                                bscorprecordS4 = (From bs As ccLink.BSCORP In ccFile.Bscorp
                                                             Where bs.CORPFLAG = "S" AndAlso bs.CORPORDER = 4 Select bs).SingleOrDefault

                                If bscorprecordS4 Is Nothing Then
                                    bscorprecordS4 = New BSCORP
                                    bscorprecordS4.CORPFLAG = "S"
                                    bscorprecordS4.CORPORDER = 4
                                End If

                                bsInforecordS4.BSFIRST = sellers(3).BSFIRST
                                bsInforecordS4.BSMIDDLE = sellers(3).BSMIDDLE
                                bsInforecordS4.BSLASTNAME = sellers(3).BSLASTNAME
                                If sellers(3).BSNAME = String.Empty Then
                                    bsInforecordS4.BSNAME = (bsInforecordS4.BSFIRST + " " + bsInforecordS4.BSMIDDLE).Trim()
                                    bsInforecordS4.BSNAME = bsInforecordS4.BSNAME + " " + bsInforecordS4.BSLASTNAME
                                    bscorprecordS4.CORPNAME = String.Empty
                                Else
                                    bsInforecordS4.BSTYPE = "C"
                                    bsInforecordS4.BSNAME = sellers(3).BSNAME
                                    bscorprecordS4.CORPNAME = sellers(3).BSNAME
                                End If
                            ' This is the only case that marks the master record for writing.
                            Case "VESTINGS"
                                ccFile.CCMaster.TITLEVEST = row.Cells("New").Value
                                updateHappendCom = True

                            ' Every code not named above arrives here, including codes that match
                            ' no property field. Such rows still run the padding step below.
                            Case Else
                                ' Each index of `props` is tried against this row's code. At most
                                ' one index can match, because the code carries a single property
                                ' number.
                                For i As Integer = 0 To props.Count - 1
                                    ' Padding runs before matching. Once any row reaches this
                                    ' branch, `ccFile.Property` has at least `props.Count`
                                    ' entries. Because `i` rises by one, at most one blank entry
                                    ' is added per step. The array is rebuilt through a list
                                    ' because it cannot grow in place.
                                    If i > ccFile.Property.Count - 1 Then
                                        Dim p = New ccLink.PROPERTY
                                        Dim ps As List(Of ccLink.PROPERTY) = ccFile.Property.ToList
                                        ps.Add(p)
                                        ccFile.Property = ps.ToArray
                                    End If
                                    Select Case row.Cells("Code").Value
                                        ' `1.ToString` binds before `+`, so `i + "1"` is a numeric
                                        ' sum under implicit conversion. For `i` = 0 this builds
                                        ' "Property1Street", and for `i` = 1 it builds
                                        ' "Property2Street".
                                        Case "Property" & i + 1.ToString & "Street"
                                            ccFile.Property(i).PROPSTREET = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "City"
                                            ccFile.Property(i).PROPCITY = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "State"
                                            ' Only the State value passes through
                                            ' `HelperFunctions.StateInitialsToName`; every other
                                            ' property field is stored as the grid holds it.
                                            ccFile.Property(i).PROPSTATE = HelperFunctions.StateInitialsToName((row.Cells("New").Value))
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Zip"
                                            ccFile.Property(i).PROPZIP = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "County"
                                            ccFile.Property(i).PROPCOUNTY = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Subdivision"
                                            ccFile.Property(i).SUBDCONDO = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Unit"
                                            ccFile.Property(i).UNITNO = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "ParcelId"
                                            ccFile.Property(i).PARCELID = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Book"
                                            ccFile.Property(i).BOOKNO = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Page"
                                            ccFile.Property(i).PAGENO = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Lot"
                                            ccFile.Property(i).LOTNO = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Block"
                                            ccFile.Property(i).BLOCKNO = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "LandLot"
                                            ccFile.Property(i).LANDLOT = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "District"
                                            ccFile.Property(i).DISTRICT = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Section"
                                            ccFile.Property(i).SECTION = row.Cells("New").Value
                                            updateHappendProp = True
                                        Case "Property" & i + 1.ToString & "Township"
                                            ccFile.Property(i).PROPTWNSHP = row.Cells("New").Value
                                            updateHappendProp = True
                                    End Select
                                Next
                        End Select
                    End If
                Next
                ' The database writes begin here. Every DAL is built from `args(2)` and
                ' `dbEngine`, and every `UpdateRecord` call gets the trimmed `args(1)`.
                If updateHappendCom Then Dim resp = New CcMasterDAL(args(2), dbEngine).UpdateRecord(ccFile.CCMaster, args(1).Trim())
                If updateHappendProp Then
                    ' The blank slots added above for response properties the file lacks carry no
                    ' identifier and get no rows, so only the file's own properties are written.
                    For Each prop As ccLink.PROPERTY In ccFile.Property.Where(Function(fileProp) fileProp.PROPIDENT.HasValue)
                        ' Every identified property of the file is written, not just the one whose
                        ' row changed.
                        Dim resp = New PropertyDAL(args(2), dbEngine).UpdateRecord(prop, args(1).Trim())
                    Next
                End If
                ' Commitment fields (number, effective date and time) share one write; the
                ' lender's estate type has its own.
                If updateHappendCommit Then Dim resp1 As String = New TiCommitsDAL(args(2), dbEngine).UpdateRecord(ccFile.TiCommit, args(1).Trim())
                If updateHappendLender Then Dim resp As String = New TiLendersDAL(args(2), dbEngine).UpdateRecord(ccFile.TiLender, args(1).Trim())
                ' Each filled party slot writes its name record and then its company record. A
                ' person's company record is written too, with its name cleared.
                If bsInforecord1 IsNot Nothing Then
                    Dim resp = New BsInfoDAL(args(2), dbEngine).UpdateRecord(bsInforecord1, args(1).Trim())
                    Dim respCorp = New BsCorpDAL(args(2), dbEngine).UpdateRecord(bscorprecord1, args(1).Trim())
                End If
                If bsInforecord2 IsNot Nothing Then
                    Dim resp = New BsInfoDAL(args(2), dbEngine).UpdateRecord(bsInforecord2, args(1).Trim())
                    Dim respCorp = New BsCorpDAL(args(2), dbEngine).UpdateRecord(bscorprecord2, args(1).Trim())
                End If
                If bsInforecord3 IsNot Nothing Then
                    Dim resp = New BsInfoDAL(args(2), dbEngine).UpdateRecord(bsInforecord3, args(1).Trim())
                    Dim respCorp = New BsCorpDAL(args(2), dbEngine).UpdateRecord(bscorprecord3, args(1).Trim())
                End If
                If bsInforecord4 IsNot Nothing Then
                    Dim resp = New BsInfoDAL(args(2), dbEngine).UpdateRecord(bsInforecord4, args(1).Trim())
                    Dim respCorp = New BsCorpDAL(args(2), dbEngine).UpdateRecord(bscorprecord4, args(1).Trim())
                End If
                If bsInforecordS1 IsNot Nothing Then
                    Dim resp = New BsInfoDAL(args(2), dbEngine).UpdateRecord(bsInforecordS1, args(1).Trim())
                    Dim respCorp = New BsCorpDAL(args(2), dbEngine).UpdateRecord(bscorprecordS1, args(1).Trim())
                End If
                If bsInforecordS2 IsNot Nothing Then
                    Dim resp = New BsInfoDAL(args(2), dbEngine).UpdateRecord(bsInforecordS2, args(1).Trim())
                    Dim respCorp = New BsCorpDAL(args(2), dbEngine).UpdateRecord(bscorprecordS2, args(1).Trim())
                End If
                If bsInforecordS3 IsNot Nothing Then
                    Dim resp = New BsInfoDAL(args(2), dbEngine).UpdateRecord(bsInforecordS3, args(1).Trim())
                    Dim respCorp = New BsCorpDAL(args(2), dbEngine).UpdateRecord(bscorprecordS3, args(1).Trim())
                End If
                If bsInforecordS4 IsNot Nothing Then
                    Dim resp = New BsInfoDAL(args(2), dbEngine).UpdateRecord(bsInforecordS4, args(1).Trim())
                    Dim respCorp = New BsCorpDAL(args(2), dbEngine).UpdateRecord(bscorprecordS4, args(1).Trim())
                End If

                ' The legal text is saved only when its box is on and there is text to save.
                If uxLegalCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso legal <> String.Empty Then
                    ' The replacement is applied to `legal` itself before the text reaches the
                    ' control, so the field keeps the replaced text.
                    legal = legal.Replace("\'b0", Chr(248))
                    _textControl.Text = legal
                    _textControl.Refresh()
                    ' Everything is selected before formatting, so the font and the tab stops
                    ' apply to the whole legal text.
                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    ' The point size is multiplied by 20 to give twips; for example, a `fontSize`
                    ' of "11" becomes 220.
                    _textControl.Selection.FontSize = CInt(fontSize) * 20
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                    ' Every parcel here is tied to the first property of the file, so
                    ' `ccFile.Property` must hold at least one entry. Otherwise the index error
                    ' goes to the `Catch` after the earlier writes.
                    Dim PR = New PARCEL
                    PR.TYPECODE = "LGL"
                    PR.PROPID = ccFile.Property(0).PROPIDENT
                    ' Passing the `PR.TEXT` property to `Save` by reference copies the produced
                    ' RTF back into it before the save below.
                    _textControl.Save(PR.TEXT, StringStreamType.RichTextFormat)
                    ' The parcel is saved under its own property id and the type code "LGL".
                    Dim resp As String = New ParcelDAL(args(2), dbEngine).SaveParcel(PR, args(1).Trim, PR.PROPID, PR.TYPECODE)
                End If
                ' Exceptions are stored as the text held in `exceptions`, without going through
                ' the text control or its formatting.
                If uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso exceptions <> String.Empty Then
                    Dim prex = New PARCEL
                    prex.TYPECODE = "CE"
                    prex.PROPID = ccFile.Property(0).PROPIDENT
                    prex.TEXT = exceptions
                    Dim resp As String = New ParcelDAL(args(2), dbEngine).SaveParcel(prex, args(1).Trim, prex.PROPID, prex.TYPECODE)
                End If

                ' Requirements follow the same rule as exceptions under type code "CAR", again on
                ' the first property.
                If uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso requirements <> String.Empty Then
                    Dim prer = New PARCEL
                    prer.TYPECODE = "CAR"
                    prer.PROPID = ccFile.Property(0).PROPIDENT
                    prer.TEXT = requirements
                    Dim resp As String = New ParcelDAL(args(2), dbEngine).SaveParcel(prer, args(1).Trim, prer.PROPID, prer.TYPECODE)
                End If

                ' The status call runs last, so it happens only when every earlier write
                ' succeeded. Only `responses(0)` is reported, even when more are loaded.
                If responses.Count > 0 Then
                    ' The `Using` block disposes the client once the single status call returns or
                    ' throws.
                    Using cc As New ccLink.TelteNexClient
                        cc.SetTblTitlePartnerResponseStatusForThatResponse(responses(0).OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, "TitleWave", False, responses(0).id)
                    End Using
                End If

            Catch ex As Exception
                ' The message shows for any failure in either phase. Writes that finished before a
                ' failure in the write phase are not rolled back here. `Return` skips the close,
                ' so the user can retry with the same grid.
                RadMessageBox.Show(ex.Message)
                Return
            End Try

            ' The form closes outside the Try. It closes only when the writes above finished; an
            ' exception shows its message and keeps the form open.
            Me.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Closes without writing; changes to ticks or grid values are dropped.
    ''' </summary>
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticks every row, including rows with no New value, which Accept still skips.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Clears every tick, so a following Accept applies nothing from the grid. The parcel
    ''' checkboxes and the response status call do not depend on these ticks.
    ''' </summary>
    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

#End Region
End Class
