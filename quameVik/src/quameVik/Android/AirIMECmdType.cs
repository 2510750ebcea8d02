namespace quameVik.Android;

public enum AirIMECmdType
{
    StartUseAirime = 1,
    CloseAirime = 2
}
