''' <summary>
''' Third-party sign-in providers: Facebook, Google and Twitter.
''' </summary>
Public Enum ThirdPartyType
    facebook
    google
    twitter
End Enum
