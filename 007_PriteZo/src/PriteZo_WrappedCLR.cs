using System.CodeDom.Compiler;
namespace PriteZo
{
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void AddDocTRQCompletedEventHandler(object sender, AddDocTRQCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void AddDocumentByPathCompletedEventHandler(object sender, AddDocumentByPathCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void AddDocumentCompletedEventHandler(object sender, AddDocumentCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void AddPermissionCompletedEventHandler(object sender, AddPermissionCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void ApproveDocTRQCompletedEventHandler(object sender, ApproveDocTRQCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void CalculateSHA1HashCompletedEventHandler(object sender, CalculateSHA1HashCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void ChangeDocRecordsCompletedEventHandler(object sender, ChangeDocRecordsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void ChangeRecordCompletedEventHandler(object sender, ChangeRecordCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void CloseMDBSCompletedEventHandler(object sender, CloseMDBSCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void CreateDocPackCompletedEventHandler(object sender, CreateDocPackCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void CreateUserCompletedEventHandler(object sender, CreateUserCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void DebugTestCompletedEventHandler(object sender, DebugTestCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void DelTranslationReqCompletedEventHandler(object sender, DelTranslationReqCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void DeleteDocCompletedEventHandler(object sender, DeleteDocCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void DeleteDocPackCompletedEventHandler(object sender, DeleteDocPackCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void DeleteDocTRQCompletedEventHandler(object sender, DeleteDocTRQCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void DeleteUserCompletedEventHandler(object sender, DeleteUserCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void DownloadDocCompletedEventHandler(object sender, DownloadDocCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void EditDocPackCompletedEventHandler(object sender, EditDocPackCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void EditDocTRQCompletedEventHandler(object sender, EditDocTRQCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void FindDocStringCompletedEventHandler(object sender, FindDocStringCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void FindStringCompletedEventHandler(object sender, FindStringCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void ForgotPasswordCompletedEventHandler(object sender, ForgotPasswordCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetAllColumnsCompletedEventHandler(object sender, GetAllColumnsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetAllDocInfosCompletedEventHandler(object sender, GetAllDocInfosCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetAllDocPacksCompletedEventHandler(object sender, GetAllDocPacksCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetBingAcessTokenCompletedEventHandler(object sender, GetBingAcessTokenCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetBingLangIdsCompletedEventHandler(object sender, GetBingLangIdsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetDocStringsToTraslateCompletedEventHandler(object sender, GetDocStringsToTraslateCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetDocTRQListCompletedEventHandler(object sender, GetDocTRQListCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetGoogleLangIdsCompletedEventHandler(object sender, GetGoogleLangIdsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetLangNamesCompletedEventHandler(object sender, GetLangNamesCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetLastQuerysIdCompletedEventHandler(object sender, GetLastQuerysIdCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetMDBFilesCompletedEventHandler(object sender, GetMDBFilesCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetPermissionsCompletedEventHandler(object sender, GetPermissionsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetSkippedStringsNbCompletedEventHandler(object sender, GetSkippedStringsNbCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetStatsForUserCompletedEventHandler(object sender, GetStatsForUserCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetStatsHistoryCompletedEventHandler(object sender, GetStatsHistoryCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetStatsLeftoversCompletedEventHandler(object sender, GetStatsLeftoversCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetStatsLeftoversForAsCompletedEventHandler(object sender, GetStatsLeftoversForAsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetStatsRecentCompletedEventHandler(object sender, GetStatsRecentCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetStringToTranslateCompletedEventHandler(object sender, GetStringToTranslateCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetTranslationCompletedEventHandler(object sender, GetTranslationCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetTranslationReqCompletedEventHandler(object sender, GetTranslationReqCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetUntranslatedStringsNbCompletedEventHandler(object sender, GetUntranslatedStringsNbCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetUpdatedDocInfoCompletedEventHandler(object sender, GetUpdatedDocInfoCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetUpdatedDocPackCompletedEventHandler(object sender, GetUpdatedDocPackCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetUpdatedTrStatsCompletedEventHandler(object sender, GetUpdatedTrStatsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetUserInfoCompletedEventHandler(object sender, GetUserInfoCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetUserListCompletedEventHandler(object sender, GetUserListCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetUserNamesListCompletedEventHandler(object sender, GetUserNamesListCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void GetUserPrefCompletedEventHandler(object sender, GetUserPrefCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void HistoryDumpCompletedEventHandler(object sender, HistoryDumpCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void LoadTRUCompletedEventHandler(object sender, LoadTRUCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void NotifyUsersByEmailCompletedEventHandler(object sender, NotifyUsersByEmailCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void PreviewDocCompletedEventHandler(object sender, PreviewDocCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void RemPermissionCompletedEventHandler(object sender, RemPermissionCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void ResetSkippedStringsCompletedEventHandler(object sender, ResetSkippedStringsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void ResetUserPassCompletedEventHandler(object sender, ResetUserPassCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void ReuseTranslationsCompletedEventHandler(object sender, ReuseTranslationsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void SendDocumentReportsEmailsCompletedEventHandler(object sender, SendDocumentReportsEmailsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void SendReportsEmailsCompletedEventHandler(object sender, SendReportsEmailsCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void SendTranslationRequestsEmailCompletedEventHandler(object sender, SendTranslationRequestsEmailCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void SendUserDetailsEmailCompletedEventHandler(object sender, SendUserDetailsEmailCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void SetLastQuerysIdCompletedEventHandler(object sender, SetLastQuerysIdCompletedEventArgs e);
    [GeneratedCode("wsdl", "2.0.50727.3038")]
    public delegate void SetUserInfoCompletedEventHandler(object sender, SetUserInfoCompletedEventArgs e);
}
