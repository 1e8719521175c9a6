' Keeps a list of per-branch settings records in an XML file, loading and saving the whole list
' with XmlSerializer. There are two file locations: Helper.GetSettingsFolder() followed by
' "Branches.xml", or a caller-given path followed by "TelteNex\Branches.xml", and each load
' overload pairs with the save overload for the same location. The two lookups reread and
' deserialize the first location on every call and return the first Branch that matches. Loading
' swallows every error and returns Nothing, while saving passes errors on to the caller.
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<DataContract()> _
Partial Public Class Branches

#Region " Properties "

    ''' <summary>
    ''' XmlElement("Branch") writes each array entry as a Branch element directly under the root,
    ''' with no wrapping element. XmlSerializer ignores the DataMember attributes, so only the Xml
    ''' attributes shape the file.
    ''' </summary>
    <DataMember()> _
    <XmlElement("Branch")>
    Public Property Items() As Branch()
        Get
            Return _Branches
        End Get
        Set(value As Branch())
            _Branches = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field shared by Items and Branches, so setting either property replaces the array
    ''' that both return.
    ''' </summary>
    Private _Branches As Branch()

    ''' <summary>
    ''' The same array as Items, under the name that the programs read; written once, as Items.
    ''' </summary>
    <XmlIgnore()>
    Public Property Branches() As Branch()
        Get
            Return _Branches
        End Get
        Set(value As Branch())
            _Branches = value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Return the current Branches settings from the datapath
    ''' </summary>
    Public Shared Function GetSettings() As Branches

        ' Stays Nothing when the file is missing or when any read or deserialize error is
        ' swallowed below, so callers must test the result for Nothing rather than catch an
        ' exception.
        Dim settings As Branches = Nothing

        'Get full Branches.xml file path ...
        Try
            ' The folder string is put directly before the file name, so it needs a trailing
            ' separator: "C:\Data\" gives "C:\Data\Branches.xml".
            Dim settingsFile As String = String.Format("{0}Branches.xml", Helper.GetSettingsFolder())

            If File.Exists(settingsFile) Then

                ' Deserialize returns Object, and the assignment below compiles only with Option
                ' Strict Off. A file whose root element does not match throws
                ' InvalidOperationException, which the empty Catch turns into a Nothing result.
                Dim ser As New XmlSerializer(GetType(dalreZa.Branches))

                'Read File with a FileStream
                Using fileStream As FileStream = New FileStream(settingsFile, FileMode.Open, FileAccess.Read)
                    'Deserialize the object
                    settings = ser.Deserialize(fileStream)
                End Using
            End If

        Catch ex As Exception

        End Try

        Return settings
    End Function

    ''' <summary>
    ''' Return the current Branches settings from the datapath
    ''' </summary>
    Public Shared Function GetSettings(path As String) As Branches

        ' Same contract as the parameterless overload, but it reads the file that
        ' SaveSettings(branches, dataPath) writes, not the file the lookups use.
        Dim settings As Branches = Nothing

        'Get full Branches.xml file path ...
        Try
            ' The path needs a trailing separator; the file sits in a TelteNex subfolder, e.g.
            ' "D:\Share\" gives "D:\Share\TelteNex\Branches.xml".
            Dim settingsFile As String = String.Format("{0}TelteNex\Branches.xml", path)

            If File.Exists(settingsFile) Then

                Dim ser As New XmlSerializer(GetType(dalreZa.Branches))

                'Read File with a FileStream
                Using fileStream As FileStream = New FileStream(settingsFile, FileMode.Open, FileAccess.Read)
                    'Deserialize the object
                    settings = ser.Deserialize(fileStream)
                End Using
            End If

        Catch ex As Exception

        End Try

        Return settings
    End Function

    ''' <summary>
    ''' Save the user Branches.xml settings
    ''' </summary>
    Public Shared Sub SaveSettings(branches As Branches)

        Try
            ' The same file that GetSettings() and both lookups read, so a save here is seen by
            ' the next lookup call.
            Dim settingsFile As String = String.Format("{0}Branches.xml", Helper.GetSettingsFolder())

            'Serialize the object to XML
            Dim ser As New XmlSerializer(GetType(dalreZa.Branches))

            ' Serializing into memory first means the file is not touched until doc.Save, so a
            ' serialization error leaves the existing file as it was.
            Using memStream As New MemoryStream
                'Serialize the object
                ser.Serialize(memStream, branches)
                ' After Serialize the stream sits at its end, so without this rewind Load would
                ' read nothing and fail because the root element is missing.
                memStream.Position = 0

                Dim doc As New System.Xml.XmlDocument
                doc.Load(memStream)
                ' This overwrites any existing file. Any error is passed on to the caller, so a
                ' failed save can be told apart from a successful one.
                doc.Save(settingsFile)
            End Using

        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Save the user Branches.xml settings
    ''' </summary>
    Public Shared Sub SaveSettings(branches As Branches, dataPath As String)

        Try
            ' Pairs with GetSettings(path). The parameterless GetSettings and the lookups never
            ' read this file.
            Dim settingsFile As String = String.Format("{0}TelteNex\Branches.xml", dataPath)

            'Serialize the object to XML
            Dim ser As New XmlSerializer(GetType(dalreZa.Branches))

            Using memStream As New MemoryStream
                'Serialize the object
                ser.Serialize(memStream, branches)
                memStream.Position = 0

                Dim doc As New System.Xml.XmlDocument
                doc.Load(memStream)
                ' If the TelteNex folder does not exist, Save throws and the exception is
                ' passed on to the caller, so nothing is written.
                doc.Save(settingsFile)
            End Using

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads the whole file again on each call. Returns the first Branch whose name attribute
    ''' matches without regard to case, or Nothing when there is no file, no match, or a read error.
    ''' </summary>
    Public Shared Function GetCurrentByName(ByVal branchName As String) As Branch

        Dim result As Branch = Nothing

        'Get full Branches.xml file path ...
        Try
            Dim settingsFile As String = String.Format("{0}Branches.xml", Helper.GetSettingsFolder())

            Dim settings As Branches = Nothing

            If File.Exists(settingsFile) Then

                Dim ser As New XmlSerializer(GetType(dalreZa.Branches))

                'Read File with a FileStream
                Using fileStream As FileStream = New FileStream(settingsFile, FileMode.Open, FileAccess.Read)
                    'Deserialize the object
                    settings = ser.Deserialize(fileStream)
                End Using

                ' An empty Branch list skips the loop, so result stays Nothing.
                If Not settings Is Nothing AndAlso Not settings.Items Is Nothing AndAlso settings.Items.Count > 0 Then
                    For Each item As Branch In settings.Items.ToList

                        ' With ignoreCase True, "Main" matches "MAIN". A Nothing branchName
                        ' compares equal only to a Branch whose name is also Nothing. Exit For
                        ' keeps the first of any duplicate names.
                        If 0 = String.Compare(branchName, item.name, True) Then
                            result = item
                            Exit For
                        End If

                    Next
                End If

            End If

        Catch ex As Exception

        End Try

        Return result

    End Function
    ''' <summary>
    ''' Works like GetCurrentByName but compares the Path element. The strings are compared whole
    ''' with no path normalisation, so "c:\work" matches "C:\Work" while "C:\Work\" does not.
    ''' </summary>
    Public Shared Function GetCurrentByPath(ByVal branchPath As String) As Branch

        Dim result As Branch = Nothing

        'Get full Branches.xml file path ...
        Try
            Dim settingsFile As String = String.Format("{0}Branches.xml", Helper.GetSettingsFolder())

            Dim settings As Branches = Nothing

            If File.Exists(settingsFile) Then

                Dim ser As New XmlSerializer(GetType(dalreZa.Branches))

                'Read File with a FileStream
                Using fileStream As FileStream = New FileStream(settingsFile, FileMode.Open, FileAccess.Read)
                    'Deserialize the object
                    settings = ser.Deserialize(fileStream)
                End Using

                If Not settings Is Nothing AndAlso Not settings.Items Is Nothing AndAlso settings.Items.Count > 0 Then
                    For Each item As Branch In settings.Items.ToList

                        ' A Branch read without a Path element keeps the String.Empty set by its
                        ' constructor, so an empty branchPath matches the first such Branch.
                        If 0 = String.Compare(branchPath, item.Path, True) Then
                            result = item
                            Exit For
                        End If

                    Next
                End If

            End If

        Catch ex As Exception

        End Try

        Return result

    End Function

#End Region

#Region " Classes "

    <DataContract()>
    Partial Public Class Branch

        ''' <summary>
        ''' XmlSerializer runs this constructor before it fills in the elements it finds, so members
        ''' missing from the file keep these defaults. OAuthExpires, Files, Reports, Documents and
        ''' name are not set here and stay Nothing.
        ''' </summary>
        Public Sub New()

            Path = String.Empty
            MyUserGroup = String.Empty

            EmailFriendlyName = String.Empty
            EmailAddress = String.Empty
            EmailAuthenticationMode = 0
            EmailAuthenticationLogin = String.Empty
            EmailAuthenticationPassword = String.Empty
            EmailBlindCopyMe = 0
            EmailQueryBeforeDeleteLocalQueue = 0
            EmailReturnReceipt = 0
            EmailFontName = String.Empty
            EmailFontSize = 0
            EmailSignature = String.Empty

            OAuthToken = String.Empty
            OAuthRefreshToken = String.Empty
            ' These two integers start at -1, while the other integer members start at 0.
            OAuthProvider = -1
            OAuthPort = -1

            BrariZaUser = String.Empty
            BrariZaPassword = String.Empty
            DoxMoverSourcePath = String.Empty

        End Sub

        <DataMember()>
        Public Property Path As String
        <DataMember()>
        Public Property MyUserGroup As String

        <DataMember()> _
        Public Property EmailFriendlyName() As String
        <DataMember()> _
        Public Property EmailAddress() As String
        <DataMember()> _
        Public Property EmailAuthenticationMode() As Integer
        <DataMember()> _
        Public Property EmailAuthenticationLogin() As String
        <DataMember()> _
        Public Property EmailAuthenticationPassword() As String
        <DataMember()> _
        Public Property EmailBlindCopyMe() As Integer
        <DataMember()> _
        Public Property EmailQueryBeforeDeleteLocalQueue() As Integer
        <DataMember()> _
        Public Property EmailReturnReceipt() As Integer
        <DataMember()> _
        Public Property EmailFontName() As String
        <DataMember()> _
        Public Property EmailFontSize() As Integer
        <DataMember()> _
        Public Property EmailSignature() As String

        <DataMember()> _
        Public Property OAuthToken() As String
        <DataMember()> _
        Public Property OAuthRefreshToken() As String
        ''' <summary>
        ''' Nullable, so Nothing until set. XmlSerializer reads and writes it only when it holds a
        ''' value.
        ''' </summary>
        <DataMember()> _
        Public Property OAuthExpires() As DateTime?
        <DataMember()> _
        Public Property OAuthProvider() As Integer
        <DataMember()> _
        Public Property OAuthPort() As Integer

        ''' <summary>
        ''' Nothing unless assigned, so callers that read the LastFile slots must check it first;
        ''' the same holds for Reports and Documents.
        ''' </summary>
        <DataMember()> _
        Public Property Files() As BranchFiles
        <DataMember()> _
        Public Property Reports() As BranchReports
        <DataMember()> _
        Public Property Documents() As BranchDocuments

        <DataMember()> _
        Public Property BrariZaUser() As String
        <DataMember()> _
        Public Property BrariZaPassword() As String

        <DataMember()> _
        Public Property DoxMoverSourcePath() As String

        ''' <summary>
        ''' Written as an attribute of the Branch element, and it is the key that GetCurrentByName
        ''' matches.
        ''' </summary>
        <DataMember()>
        <XmlAttribute()> _
        Public Property name() As String

    End Class

    ''' <summary>
    ''' Ten fixed slots, each written as its own element. Slots left at Nothing are left out of the
    ''' file by XmlSerializer and come back as Nothing when read.
    ''' </summary>
    <DataContract()> _
    Public Class BranchFiles

        <DataMember()> _
        Public Property LastFile_1() As String
        <DataMember()> _
        Public Property LastFile_2() As String
        <DataMember()> _
        Public Property LastFile_3() As String
        <DataMember()> _
        Public Property LastFile_4() As String
        <DataMember()> _
        Public Property LastFile_5() As String
        <DataMember()> _
        Public Property LastFile_6() As String
        <DataMember()> _
        Public Property LastFile_7() As String
        <DataMember()> _
        Public Property LastFile_8() As String
        <DataMember()> _
        Public Property LastFile_9() As String
        <DataMember()> _
        Public Property LastFile_10() As String

    End Class

    ''' <summary>
    ''' Six fixed slots that are serialized the same way as BranchFiles, so empty slots are omitted
    ''' from the file.
    ''' </summary>
    <DataContract()> _
    Public Class BranchReports

        <DataMember()> _
        Public Property LastReport_1() As String
        <DataMember()> _
        Public Property LastReport_2() As String
        <DataMember()> _
        Public Property LastReport_3() As String
        <DataMember()> _
        Public Property LastReport_4() As String
        <DataMember()> _
        Public Property LastReport_5() As String
        <DataMember()> _
        Public Property LastReport_6() As String

    End Class

    ''' <summary>
    ''' Six fixed slots with the same layout and Nothing handling as BranchReports.
    ''' </summary>
    <DataContract()> _
    Public Class BranchDocuments

        <DataMember()> _
        Public Property LastDocument_1() As String
        <DataMember()> _
        Public Property LastDocument_2() As String
        <DataMember()> _
        Public Property LastDocument_3() As String
        <DataMember()> _
        Public Property LastDocument_4() As String
        <DataMember()> _
        Public Property LastDocument_5() As String
        <DataMember()> _
        Public Property LastDocument_6() As String

    End Class

#End Region

End Class
