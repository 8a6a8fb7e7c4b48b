''' <summary>
''' Lists button identifiers that LocalizationManager.GetString can turn into localized text, with
''' each member's name used as the resource key.
''' </summary>
Public Enum ButtonEnum
    Ok
    Cancel

    SendJob
    CalculatePrice
    PreviewAddress
    AddAttachmentPostManager
    AddAttachmentOwn

    Load
    [New]
    Save
    Rename
    Delete

    CheckCredentialsCC
    CheckContingentCC
    ContingentCC

    CheckCredentialsHS
    CheckContingentHS
    ContingentHS

    Reset
    Use

    Faq
    PriceList
    MediaCenter
    CheckUpdates
End Enum
