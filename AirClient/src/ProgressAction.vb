''' <summary>
''' SyncPrepair is 0, so an unset action reads as SyncPrepair.
''' </summary>
Public Enum ProgressAction
    '同步准备
    SyncPrepair
    '准备中
    Prepair
    '生成缩略图
    CreateThumbnail
    '传输文件
    Transfer
    '更新数据库
    UpdateDatabase
    '完成
    Completed
    '删除
    Delete
    '下载安装包
    DownloadApp
    '失败
    Failure
    '合并文件
    CombineApp
    Processing
End Enum
