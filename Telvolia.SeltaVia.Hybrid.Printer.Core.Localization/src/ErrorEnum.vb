''' <summary>
''' Lists error identifiers whose member names serve as resource keys when passed to
''' LocalizationManager.GetString.
''' </summary>
Public Enum ErrorEnum
    NotHandledErrorSeeLog
    NoPdfParameter
    NoValidParameter
    FileNotExist
End Enum
