' The events of one conversation (SMSMessageControl), as frmAndroidSMS handles them.

Public Delegate Sub SMSMessageNotificationHandler(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
''' <summary>
''' The deleted messages arrive as a list of strings, not as SMSMessage objects as in the add
''' handlers below.
''' </summary>
Public Delegate Sub DeleteSMSMessageSucceedHandler(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal listSMSMessage As List(Of String))
''' <summary>
''' Carries a maximum timestamp with the list, while AddAfterMessageHandler carries a minimum one.
''' </summary>
Public Delegate Sub AddBeforeMessageHandler(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal listSMSMessage As List(Of SMSMessage), ByVal lonMaxTimestamp As Long)
Public Delegate Sub AddAfterMessageHandler(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal listSmsMessage As List(Of SMSMessage), ByVal lonMinTimestamp As Long)
''' <summary>
''' The new status comes as its own argument beside the message.
''' </summary>
Public Delegate Sub UpdateMessageStatusHandler(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal smsMessage As SMSMessage, ByVal smsStatus As MessageStatus)
''' <summary>
''' Carries only a timestamp, with no message list.
''' </summary>
Public Delegate Sub HaveGetToEndHandler(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal lonMaxTimestamp As Long)
Public Delegate Sub MessageChangeHandler(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
