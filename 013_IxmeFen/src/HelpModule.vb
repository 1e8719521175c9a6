' Maps help-topic enum values to compiled help file paths in the application's folder, and loads
' two shared records into the FileInfo.Instance singleton on demand. GetCCMaster reloads the
' master record only when none is cached or the cached one belongs to another file number, so
' CurrentFileNo must be set before calling it. GetClient loads the client only while none is
' cached and uses ClientNo.
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.DBF
Imports CALMENO.BLL
Imports welteTix

Module HelpModule

    Public Enum HelpFilesIndex
        ' Index values customized for the "GetFrom()" method
        iTelteNex = 1
        iEscrowAccounting = 2
        iWordProcessor = 3
        iReporting = 4
        iDocGenerator = 5
        iInformant = 6
    End Enum

    Public Function SetHelpStrings(iHelpIndex As HelpFilesIndex) As String
        Dim HelpPath As String = My.Application.Info.DirectoryPath

        ' Adds the trailing backslash only when it is missing, so C:\App becomes C:\App\ before a
        ' file name is appended.
        If Right(HelpPath, 1) <> "\" Then
            HelpPath = My.Application.Info.DirectoryPath & "\"
        End If

        Select Case iHelpIndex
            Case HelpFilesIndex.iTelteNex
                Return HelpPath & "ccHelp.chm"
            Case HelpFilesIndex.iEscrowAccounting
                Return HelpPath & "ccEscrowHelp.chm"
            Case HelpFilesIndex.iWordProcessor
                Return HelpPath & "ccWordProcessorHelp.chm"
            Case HelpFilesIndex.iReporting
                Return HelpPath & "ccReportingHelp.chm"
            Case HelpFilesIndex.iDocGenerator
                Return HelpPath & "ccDocGeneratorHelp.chm"
            Case HelpFilesIndex.iInformant
                Return HelpPath & "ccInformantHelp.chm"
            ' Any unmapped value returns the folder path alone, with no file name.
            Case Else
                Return HelpPath
        End Select
    End Function

    ''' <summary>
    ''' Retrieves the Global CC Master table data
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetCCMaster()

        If FileInfo.Instance.ccMaster Is Nothing OrElse FileInfo.Instance.ccMaster.FILENO <> FileInfo.Instance.CurrentFileNo Then
            Dim ccMasterBll As New CCMasterBLL(dataPath.DatabasesPath, dbEngine)

            FileInfo.Instance.ccMaster = ccMasterBll.GetRecord(FileInfo.Instance.CurrentFileNo)
        End If

    End Sub

    ''' <summary>
    ''' Retrieves the Global CC Client Information
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetClient()

        If FileInfo.Instance.tblclient Is Nothing Then
            ' The Using block disposes the client link after the single lookup.
            Using clientLink As New ccLink.TelteNexClient
                FileInfo.Instance.tblclient = clientLink.GetClientByClientNo(FileInfo.Instance.ClientNo)
            End Using
        End If

    End Sub


End Module
