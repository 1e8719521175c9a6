Partial Public Class CcMasterDAL

   ''' <summary>
   ''' Returns the files with this status whose CLOSEDATE falls from fromDate through toDate (whole
   ''' days), in FSTITLOPER tag order. A file with no CLOSEDATE is left out. The list is empty when
   ''' nothing matches or the table cannot be opened.
   ''' </summary>
   Public Function GetRecordsByFileStatus(ByVal fileStatus As String, ByVal fromDate As Date, ByVal toDate As Date) As List(Of ccLink.CCMASTER)
      Dim list As List(Of ccLink.CCMASTER) = New List(Of ccLink.CCMASTER)

      Try
         If Me.OpenDatabase = True Then
            ' The tag's key starts with FILESTATUS, so the status alone finds every file with it.
            _dbEngine.SelectTag(Me._ccMaster, "FSTITLOPER")
            Me._retCode = _dbEngine.FindDatabase(Me._ccMaster, fileStatus.ToUpper)
            While Me._retCode = DbRoutines.RetCode.Success
               Dim entMaster As ccLink.CCMASTER = Me.Get_Field_Values()

               If entMaster.CLOSEDATE.HasValue AndAlso entMaster.CLOSEDATE.Value.Date >= fromDate.Date AndAlso entMaster.CLOSEDATE.Value.Date <= toDate.Date Then
                  list.Add(entMaster)
               End If
               Me._retCode = _dbEngine.FindDatabaseNext(Me._ccMaster, fileStatus.ToUpper)
            End While
         End If

      Catch ex As Exception
         Throw
      Finally
         If Me._ccMaster <> 0 Then
            Me.CloseDatabase()
         End If
      End Try

      Return list

   End Function

End Class
