''' <summary>
''' How a send over the internet (an email) ended.
''' </summary>
Public Enum AirUploadInternetErrorCode
    Succeed
    Err
    NOCONNECTION
    ServerErr
    SmtpErr
    FileSizeLimitErr
    StereotypeErr
    GMailRateLimitErr
    IllegalMailErr
End Enum
