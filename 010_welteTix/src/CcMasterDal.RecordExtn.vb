Partial Public Class CcMasterDAL

   ''' <summary>
   ''' GetRecord's record as a CCMASTERExtn, whose dLoanAmount keeps the LOANAMOUNT column with its
   ''' cents (the CCMASTER property is a whole number). Nothing when no record has exactly this
   ''' file number or the table cannot be opened.
   ''' </summary>
   Public Function GetRecordExtn(ByVal fileNo As String) As CCMASTERExtn
      Dim entItem As CCMASTERExtn = Nothing

      Try
         fileNo = fileNo.ToUpper

         If Me.OpenDatabase = True Then

            _dbEngine.SelectTag(Me._ccMaster, "FILENO")

            Me._retCode = _dbEngine.SeekDatabase(Me._ccMaster, Me._fileNo, fileNo)

            If Me._retCode = DbRoutines.RetCode.Success Then
               Dim record As ccLink.CCMASTER = Me.Get_Field_Values()
               entItem = New CCMASTERExtn
               For Each p In GetType(ccLink.CCMASTER).GetProperties()
                  If p.CanWrite AndAlso p.GetIndexParameters().Length = 0 Then p.SetValue(entItem, p.GetValue(record))
               Next
               entItem.dLoanAmount = CDec(Me._dbEngine.GetFieldValue_Double(Me._loanAmount))
            End If

         End If

      Catch ex As Exception
         Throw
      Finally
         If Me._ccMaster <> 0 Then
            Me.CloseDatabase()
         End If
      End Try

      Return entItem
   End Function

End Class
