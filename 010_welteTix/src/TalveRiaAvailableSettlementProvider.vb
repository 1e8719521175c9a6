' Settlement provider data contract whose read-only display name joins the name parts, suffix,
' company, fee office and address into one line, with suffix and fee office typed as Object.
Imports System.Runtime.Serialization
Imports System.Text

<DataContract()> Public Class TalveRiaAvailablesettlementprovider
    <DataMember> Public Property providerKey As String
    <DataMember> Public Property firstName As String
    <DataMember> Public Property middleName As String
    <DataMember> Public Property lastName As String
    <DataMember> Public Property suffix As Object
    <DataMember> Public Property addressLine1 As String
    <DataMember> Public Property city As String
    <DataMember> Public Property state As String
    <DataMember> Public Property zip As String
    <DataMember> Public Property companyName As String
    <DataMember> Public Property feeOffice As Object
    <DataMember> Public Property providerType As String
    <DataMember> Public Property contactName As String
    <DataMember> ReadOnly Property DisplayName As String
        Get
            Dim name As New StringBuilder
            ' Each name part that is present gets one trailing space, and the suffix gets none; a
            ' Nothing suffix converts to Nothing through CStr and is skipped.
            If Not String.IsNullOrEmpty(firstName) Then name = name.Append(firstName).Append(" ")
            If Not String.IsNullOrEmpty(middleName) Then name = name.Append(middleName).Append(" ")
            If Not String.IsNullOrEmpty(lastName) Then name = name.Append(lastName).Append(" ")
            If Not String.IsNullOrEmpty(CStr(suffix)) Then name = name.Append(suffix)

            ' Company, fee office and address always keep their separators, so empty values leave
            ' bare commas, and only a leading comma is removed below.
            Dim strYears As String = $"{name.ToString()} , {companyName}. {feeOffice}, {addressLine1}, {city}, {state} {zip}"
            strYears = strYears.Trim()
            ' When every name part is empty the text starts with " ,", and Trim leaves a leading
            ' comma; this drops it and the last Trim removes the space, so " , Co. , 1 Main"
            ' becomes "Co. , 1 Main".
            If strYears.StartsWith(",") Then strYears = strYears.Substring(1, strYears.Length - 1)
            Return strYears.Trim()
        End Get
    End Property
End Class
