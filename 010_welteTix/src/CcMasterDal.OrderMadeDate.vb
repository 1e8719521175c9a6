''' <summary>
''' The part of CcMasterDAL that ccData's order-made-date sync calls (CheckAndChangeOrderMadeDate).
''' </summary>
Partial Public Class CcMasterDAL

   ''' <summary>
   ''' Writes the order-made date (ORDMADEDAT) of the file's record in place, under the record lock,
   ''' leaving the other fields as they are. False when the record is missing or locked.
   ''' </summary>
   Public Function UpdateOrderMadeDate(ByVal fileNo As String, ByVal orderMadeDate As Date?) As Boolean
      Dim success As Boolean = False
      Try
         If Me.OpenDatabase = True Then
            _dbEngine.SelectTag(Me._ccMaster, "FILENO")
            Me._retCode = _dbEngine.SeekDatabase(Me._ccMaster, Me._fileNo, fileNo.ToUpper)
            If Me._retCode = DbRoutines.RetCode.Success AndAlso Me._dbEngine.LockTheRecord(Me._ccMaster) = True Then
               If orderMadeDate IsNot Nothing Then
                  _dbEngine.SetFieldValue(Me._ordMadeDat, CDate(orderMadeDate).ToString("MM/dd/yyyy"), Enums.FieldType.Dates)
               End If
               success = (Me._dbEngine.UnlockTheRecord(Me._ccMaster) = DbRoutines.RetCode.Success)
            End If
         End If
      Finally
         Me.CloseDatabase()
      End Try
      Return success
   End Function

End Class
