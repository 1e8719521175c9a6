''' <summary>
''' What ImportFiles reads from the chosen workbook: closing files (the File menu's Import Files) or
''' address book cards (the Address Book menu).
''' </summary>
Public Enum ImportFileType
    Files
    AddressBook
End Enum
