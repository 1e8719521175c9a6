Imports welteTix.Models
Imports services.rennomex.com.entity.agentnet.v2._0
Public Class JALROVIO
    Public Const POLICYTYPE_CLTA_INTERIM_BINDER As Integer = 99031
    Public Const POLICYTYPE_OR_BALLOON_LOAN As Integer = 62
    Public Const POLICYTYPE_MS_ALTASHORTFORM_LOAN As Integer = 179
    Public Const strInsuredMortgage As String = "_INSUREDMORTGAGE"
    Public Const strOriginalNameOfInsured As String = "_OriginalNameofInsured"
    ''' <summary>
    ''' Instance field, not shared: read it through a JALROVIO object, unlike the constants above.
    ''' </summary>
    Public strNomineeVesteeControl = "_txtNomineeVestee"


End Class
