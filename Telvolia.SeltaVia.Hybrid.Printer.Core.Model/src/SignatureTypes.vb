''' <summary>
''' Values of Signature.SignatureType. With TagSignature the signature is placed at the text tag
''' named by Signature.SignatureTag.
''' </summary>
Public Enum SignatureTypes
    TagSignature = 1
End Enum
