' Sections numbered 1 (Financial) to 11 (Totals); zero, the default of an unset value, matches no
' member.
Namespace Classes
Public Enum Section As Integer
    Financial = 1
    ProrationsAndAdjustments
    LoanCharges
    OtherLoanCharges
    Impounds
    TitleChargesandEscrowSettlementCharges
    Commission
    GovernmentRecordingandTransferCharges
    Payoffs
    Miscellaneous
    Totals
End Enum
End Namespace
