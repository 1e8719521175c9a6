Namespace Global.CALMENO.COM.Model
    ''' <summary>
    ''' The kind of message template SpeedTextTemplate lists and saves (StartProgram's templateType):
    ''' SpeedText's own chooser passes 1, the email form 2. The code names it in CALMENO.COM.Model.
    ''' </summary>
    Public Enum MessageTemplateType
        SpeedText = 1
        EmailTemplate = 2
    End Enum
End Namespace
