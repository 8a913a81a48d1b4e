namespace PriteZo {
    #pragma warning disable 1591

    [System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="BasicHttpBinding_IGalsaLin", Namespace="http://tempuri.org/")]
    public partial class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback UserLoginTestOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetUserListOperationCompleted;
        
        private System.Threading.SendOrPostCallback DeleteUserOperationCompleted;
        
        private System.Threading.SendOrPostCallback CreateUserOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetUserInfoOperationCompleted;
        
        private System.Threading.SendOrPostCallback SetUserInfoOperationCompleted;
        
        private System.Threading.SendOrPostCallback ResetUserPassOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetMDBFilesOperationCompleted;
        
        private System.Threading.SendOrPostCallback AddPermissionOperationCompleted;
        
        private System.Threading.SendOrPostCallback RemPermissionOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetPermissionsOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetGoogleLangIdsOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetBingLangIdsOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetLangNamesOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetAllColumnsOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetUserPrefOperationCompleted;
        
        private System.Threading.SendOrPostCallback SetUserPrefOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetLastQuerysIdOperationCompleted;
        
        private System.Threading.SendOrPostCallback SetLastQuerysIdOperationCompleted;
        
        private System.Threading.SendOrPostCallback SkipQueryIdOperationCompleted;
        
        private System.Threading.SendOrPostCallback ResetSkippedStringsOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetSkippedStringsNbOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetUntranslatedStringsNbOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetStringToTranslateOperationCompleted;
        
        private System.Threading.SendOrPostCallback FindStringOperationCompleted;
        
        private System.Threading.SendOrPostCallback UpdateMDBOperationCompleted;
        
        private System.Threading.SendOrPostCallback UpdateMDB2OperationCompleted;
        
        private System.Threading.SendOrPostCallback UploadTranslationOperationCompleted;
        
        private System.Threading.SendOrPostCallback CloseMDBSOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendUserDetailsEmailOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendTranslationRequestsEmailOperationCompleted;
        
        private System.Threading.SendOrPostCallback DebugTestOperationCompleted;
        
        private System.Threading.SendOrPostCallback ChangeRecordOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetTranslationReqOperationCompleted;
        
        private System.Threading.SendOrPostCallback DelTranslationReqOperationCompleted;
        
        private System.Threading.SendOrPostCallback UpdateTranslationReqOperationCompleted;
        
        private System.Threading.SendOrPostCallback ForgotPasswordOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetUserNamesListOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetStatsLeftoversOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetUpdatedTrStatsOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetStatsRecentOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetStatsHistoryOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendReportsEmailsOperationCompleted;
        
        private System.Threading.SendOrPostCallback SendDocumentReportsEmailsOperationCompleted;
        
        private System.Threading.SendOrPostCallback NotifyUsersByEmailOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetStatsLeftoversForAsOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetStatsForUserOperationCompleted;
        
        private System.Threading.SendOrPostCallback HistoryDumpOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetTranslationOperationCompleted;
        
        private System.Threading.SendOrPostCallback CreateDocPackOperationCompleted;
        
        private System.Threading.SendOrPostCallback DeleteDocPackOperationCompleted;
        
        private System.Threading.SendOrPostCallback EditDocPackOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetAllDocPacksOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetAllDocInfosOperationCompleted;
        
        private System.Threading.SendOrPostCallback AddDocumentOperationCompleted;
        
        private System.Threading.SendOrPostCallback DeleteDocOperationCompleted;

        private System.Threading.SendOrPostCallback LoadTRUOperationCompleted;

        private System.Threading.SendOrPostCallback GetUpdatedDocInfoOperationCompleted;

        private System.Threading.SendOrPostCallback GetUpdatedDocPackOperationCompleted;

        private System.Threading.SendOrPostCallback DownloadDocOperationCompleted;

        private System.Threading.SendOrPostCallback PreviewDocOperationCompleted;

        private System.Threading.SendOrPostCallback GetDocStringsToTraslateOperationCompleted;

        private System.Threading.SendOrPostCallback AddDocTRQOperationCompleted;

        private System.Threading.SendOrPostCallback GetDocTRQListOperationCompleted;

        private System.Threading.SendOrPostCallback ApproveDocTRQOperationCompleted;

        private System.Threading.SendOrPostCallback DeleteDocTRQOperationCompleted;

        private System.Threading.SendOrPostCallback EditDocTRQOperationCompleted;

        private System.Threading.SendOrPostCallback ReuseTranslationsOperationCompleted;

        private System.Threading.SendOrPostCallback FindDocStringOperationCompleted;

        private System.Threading.SendOrPostCallback ChangeDocRecordsOperationCompleted;

        private System.Threading.SendOrPostCallback AddDocumentByPathOperationCompleted;

        private System.Threading.SendOrPostCallback GetBingAcessTokenOperationCompleted;

        private System.Threading.SendOrPostCallback CalculateSHA1HashOperationCompleted;

        /// <remarks/>
        public event UserLoginTestCompletedEventHandler UserLoginTestCompleted;

        /// <remarks/>
        public event GetUserListCompletedEventHandler GetUserListCompleted;

        /// <remarks/>
        public event DeleteUserCompletedEventHandler DeleteUserCompleted;

        /// <remarks/>
        public event CreateUserCompletedEventHandler CreateUserCompleted;

        /// <remarks/>
        public event GetUserInfoCompletedEventHandler GetUserInfoCompleted;

        /// <remarks/>
        public event SetUserInfoCompletedEventHandler SetUserInfoCompleted;

        /// <remarks/>
        public event ResetUserPassCompletedEventHandler ResetUserPassCompleted;

        /// <remarks/>
        public event GetMDBFilesCompletedEventHandler GetMDBFilesCompleted;

        /// <remarks/>
        public event AddPermissionCompletedEventHandler AddPermissionCompleted;

        /// <remarks/>
        public event RemPermissionCompletedEventHandler RemPermissionCompleted;

        /// <remarks/>
        public event GetPermissionsCompletedEventHandler GetPermissionsCompleted;

        /// <remarks/>
        public event GetGoogleLangIdsCompletedEventHandler GetGoogleLangIdsCompleted;

        /// <remarks/>
        public event GetBingLangIdsCompletedEventHandler GetBingLangIdsCompleted;

        /// <remarks/>
        public event GetLangNamesCompletedEventHandler GetLangNamesCompleted;

        /// <remarks/>
        public event GetAllColumnsCompletedEventHandler GetAllColumnsCompleted;

        /// <remarks/>
        public event GetUserPrefCompletedEventHandler GetUserPrefCompleted;

        /// <remarks/>
        public event SetUserPrefCompletedEventHandler SetUserPrefCompleted;

        /// <remarks/>
        public event GetLastQuerysIdCompletedEventHandler GetLastQuerysIdCompleted;

        /// <remarks/>
        public event SetLastQuerysIdCompletedEventHandler SetLastQuerysIdCompleted;

        /// <remarks/>
        public event SkipQueryIdCompletedEventHandler SkipQueryIdCompleted;

        /// <remarks/>
        public event ResetSkippedStringsCompletedEventHandler ResetSkippedStringsCompleted;

        /// <remarks/>
        public event GetSkippedStringsNbCompletedEventHandler GetSkippedStringsNbCompleted;
    }
}
