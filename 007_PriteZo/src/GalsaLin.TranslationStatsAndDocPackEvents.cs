#pragma warning disable 1591

namespace PriteZo {
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="BasicHttpBinding_IGalsaLin", Namespace="http://tempuri.org/")]
    public partial class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private GetUntranslatedStringsNbCompletedEventHandler GetUntranslatedStringsNbCompletedEvent;
        
        private GetStringToTranslateCompletedEventHandler GetStringToTranslateCompletedEvent;
        
        private FindStringCompletedEventHandler FindStringCompletedEvent;
        
        private UpdateMDBCompletedEventHandler UpdateMDBCompletedEvent;
        
        private UpdateMDB2CompletedEventHandler UpdateMDB2CompletedEvent;
        
        private UploadTranslationCompletedEventHandler UploadTranslationCompletedEvent;
        
        private CloseMDBSCompletedEventHandler CloseMDBSCompletedEvent;
        
        private SendUserDetailsEmailCompletedEventHandler SendUserDetailsEmailCompletedEvent;
        
        private SendTranslationRequestsEmailCompletedEventHandler SendTranslationRequestsEmailCompletedEvent;
        
        private DebugTestCompletedEventHandler DebugTestCompletedEvent;
        
        private ChangeRecordCompletedEventHandler ChangeRecordCompletedEvent;
        
        private GetTranslationReqCompletedEventHandler GetTranslationReqCompletedEvent;
        
        private DelTranslationReqCompletedEventHandler DelTranslationReqCompletedEvent;
        
        private UpdateTranslationReqCompletedEventHandler UpdateTranslationReqCompletedEvent;
        
        private ForgotPasswordCompletedEventHandler ForgotPasswordCompletedEvent;
        
        private GetUserNamesListCompletedEventHandler GetUserNamesListCompletedEvent;
        
        private GetStatsLeftoversCompletedEventHandler GetStatsLeftoversCompletedEvent;
        
        private GetUpdatedTrStatsCompletedEventHandler GetUpdatedTrStatsCompletedEvent;
        
        private GetStatsRecentCompletedEventHandler GetStatsRecentCompletedEvent;
        
        private GetStatsHistoryCompletedEventHandler GetStatsHistoryCompletedEvent;
        
        private SendReportsEmailsCompletedEventHandler SendReportsEmailsCompletedEvent;
        
        private SendDocumentReportsEmailsCompletedEventHandler SendDocumentReportsEmailsCompletedEvent;
        
        private NotifyUsersByEmailCompletedEventHandler NotifyUsersByEmailCompletedEvent;
        
        private GetStatsLeftoversForAsCompletedEventHandler GetStatsLeftoversForAsCompletedEvent;
        
        private GetStatsForUserCompletedEventHandler GetStatsForUserCompletedEvent;
        
        private HistoryDumpCompletedEventHandler HistoryDumpCompletedEvent;
        
        private GetTranslationCompletedEventHandler GetTranslationCompletedEvent;
        
        private CreateDocPackCompletedEventHandler CreateDocPackCompletedEvent;
        
        private DeleteDocPackCompletedEventHandler DeleteDocPackCompletedEvent;
        
        private EditDocPackCompletedEventHandler EditDocPackCompletedEvent;
        
        private GetAllDocPacksCompletedEventHandler GetAllDocPacksCompletedEvent;
        
        private GetAllDocInfosCompletedEventHandler GetAllDocInfosCompletedEvent;

        /// <remarks/>
        public event GetUntranslatedStringsNbCompletedEventHandler GetUntranslatedStringsNbCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetUntranslatedStringsNbCompletedEvent = ((GetUntranslatedStringsNbCompletedEventHandler)(System.Delegate.Combine(this.GetUntranslatedStringsNbCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetUntranslatedStringsNbCompletedEvent = ((GetUntranslatedStringsNbCompletedEventHandler)(System.Delegate.Remove(this.GetUntranslatedStringsNbCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetUntranslatedStringsNbCompleted(object sender, GetUntranslatedStringsNbCompletedEventArgs e) {
            GetUntranslatedStringsNbCompletedEventHandler handler = this.GetUntranslatedStringsNbCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetStringToTranslateCompletedEventHandler GetStringToTranslateCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetStringToTranslateCompletedEvent = ((GetStringToTranslateCompletedEventHandler)(System.Delegate.Combine(this.GetStringToTranslateCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetStringToTranslateCompletedEvent = ((GetStringToTranslateCompletedEventHandler)(System.Delegate.Remove(this.GetStringToTranslateCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetStringToTranslateCompleted(object sender, GetStringToTranslateCompletedEventArgs e) {
            GetStringToTranslateCompletedEventHandler handler = this.GetStringToTranslateCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event FindStringCompletedEventHandler FindStringCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.FindStringCompletedEvent = ((FindStringCompletedEventHandler)(System.Delegate.Combine(this.FindStringCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.FindStringCompletedEvent = ((FindStringCompletedEventHandler)(System.Delegate.Remove(this.FindStringCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_FindStringCompleted(object sender, FindStringCompletedEventArgs e) {
            FindStringCompletedEventHandler handler = this.FindStringCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event UpdateMDBCompletedEventHandler UpdateMDBCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.UpdateMDBCompletedEvent = ((UpdateMDBCompletedEventHandler)(System.Delegate.Combine(this.UpdateMDBCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.UpdateMDBCompletedEvent = ((UpdateMDBCompletedEventHandler)(System.Delegate.Remove(this.UpdateMDBCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_UpdateMDBCompleted(object sender, UpdateMDBCompletedEventArgs e) {
            UpdateMDBCompletedEventHandler handler = this.UpdateMDBCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event UpdateMDB2CompletedEventHandler UpdateMDB2Completed {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.UpdateMDB2CompletedEvent = ((UpdateMDB2CompletedEventHandler)(System.Delegate.Combine(this.UpdateMDB2CompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.UpdateMDB2CompletedEvent = ((UpdateMDB2CompletedEventHandler)(System.Delegate.Remove(this.UpdateMDB2CompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_UpdateMDB2Completed(object sender, UpdateMDB2CompletedEventArgs e) {
            UpdateMDB2CompletedEventHandler handler = this.UpdateMDB2CompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event UploadTranslationCompletedEventHandler UploadTranslationCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.UploadTranslationCompletedEvent = ((UploadTranslationCompletedEventHandler)(System.Delegate.Combine(this.UploadTranslationCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.UploadTranslationCompletedEvent = ((UploadTranslationCompletedEventHandler)(System.Delegate.Remove(this.UploadTranslationCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_UploadTranslationCompleted(object sender, UploadTranslationCompletedEventArgs e) {
            UploadTranslationCompletedEventHandler handler = this.UploadTranslationCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event CloseMDBSCompletedEventHandler CloseMDBSCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.CloseMDBSCompletedEvent = ((CloseMDBSCompletedEventHandler)(System.Delegate.Combine(this.CloseMDBSCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.CloseMDBSCompletedEvent = ((CloseMDBSCompletedEventHandler)(System.Delegate.Remove(this.CloseMDBSCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_CloseMDBSCompleted(object sender, CloseMDBSCompletedEventArgs e) {
            CloseMDBSCompletedEventHandler handler = this.CloseMDBSCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event SendUserDetailsEmailCompletedEventHandler SendUserDetailsEmailCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.SendUserDetailsEmailCompletedEvent = ((SendUserDetailsEmailCompletedEventHandler)(System.Delegate.Combine(this.SendUserDetailsEmailCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.SendUserDetailsEmailCompletedEvent = ((SendUserDetailsEmailCompletedEventHandler)(System.Delegate.Remove(this.SendUserDetailsEmailCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_SendUserDetailsEmailCompleted(object sender, SendUserDetailsEmailCompletedEventArgs e) {
            SendUserDetailsEmailCompletedEventHandler handler = this.SendUserDetailsEmailCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event SendTranslationRequestsEmailCompletedEventHandler SendTranslationRequestsEmailCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.SendTranslationRequestsEmailCompletedEvent = ((SendTranslationRequestsEmailCompletedEventHandler)(System.Delegate.Combine(this.SendTranslationRequestsEmailCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.SendTranslationRequestsEmailCompletedEvent = ((SendTranslationRequestsEmailCompletedEventHandler)(System.Delegate.Remove(this.SendTranslationRequestsEmailCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_SendTranslationRequestsEmailCompleted(object sender, SendTranslationRequestsEmailCompletedEventArgs e) {
            SendTranslationRequestsEmailCompletedEventHandler handler = this.SendTranslationRequestsEmailCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event DebugTestCompletedEventHandler DebugTestCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.DebugTestCompletedEvent = ((DebugTestCompletedEventHandler)(System.Delegate.Combine(this.DebugTestCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.DebugTestCompletedEvent = ((DebugTestCompletedEventHandler)(System.Delegate.Remove(this.DebugTestCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_DebugTestCompleted(object sender, DebugTestCompletedEventArgs e) {
            DebugTestCompletedEventHandler handler = this.DebugTestCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event ChangeRecordCompletedEventHandler ChangeRecordCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.ChangeRecordCompletedEvent = ((ChangeRecordCompletedEventHandler)(System.Delegate.Combine(this.ChangeRecordCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.ChangeRecordCompletedEvent = ((ChangeRecordCompletedEventHandler)(System.Delegate.Remove(this.ChangeRecordCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_ChangeRecordCompleted(object sender, ChangeRecordCompletedEventArgs e) {
            ChangeRecordCompletedEventHandler handler = this.ChangeRecordCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetTranslationReqCompletedEventHandler GetTranslationReqCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetTranslationReqCompletedEvent = ((GetTranslationReqCompletedEventHandler)(System.Delegate.Combine(this.GetTranslationReqCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetTranslationReqCompletedEvent = ((GetTranslationReqCompletedEventHandler)(System.Delegate.Remove(this.GetTranslationReqCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetTranslationReqCompleted(object sender, GetTranslationReqCompletedEventArgs e) {
            GetTranslationReqCompletedEventHandler handler = this.GetTranslationReqCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event DelTranslationReqCompletedEventHandler DelTranslationReqCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.DelTranslationReqCompletedEvent = ((DelTranslationReqCompletedEventHandler)(System.Delegate.Combine(this.DelTranslationReqCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.DelTranslationReqCompletedEvent = ((DelTranslationReqCompletedEventHandler)(System.Delegate.Remove(this.DelTranslationReqCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_DelTranslationReqCompleted(object sender, DelTranslationReqCompletedEventArgs e) {
            DelTranslationReqCompletedEventHandler handler = this.DelTranslationReqCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event UpdateTranslationReqCompletedEventHandler UpdateTranslationReqCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.UpdateTranslationReqCompletedEvent = ((UpdateTranslationReqCompletedEventHandler)(System.Delegate.Combine(this.UpdateTranslationReqCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.UpdateTranslationReqCompletedEvent = ((UpdateTranslationReqCompletedEventHandler)(System.Delegate.Remove(this.UpdateTranslationReqCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_UpdateTranslationReqCompleted(object sender, UpdateTranslationReqCompletedEventArgs e) {
            UpdateTranslationReqCompletedEventHandler handler = this.UpdateTranslationReqCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event ForgotPasswordCompletedEventHandler ForgotPasswordCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.ForgotPasswordCompletedEvent = ((ForgotPasswordCompletedEventHandler)(System.Delegate.Combine(this.ForgotPasswordCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.ForgotPasswordCompletedEvent = ((ForgotPasswordCompletedEventHandler)(System.Delegate.Remove(this.ForgotPasswordCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_ForgotPasswordCompleted(object sender, ForgotPasswordCompletedEventArgs e) {
            ForgotPasswordCompletedEventHandler handler = this.ForgotPasswordCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetUserNamesListCompletedEventHandler GetUserNamesListCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetUserNamesListCompletedEvent = ((GetUserNamesListCompletedEventHandler)(System.Delegate.Combine(this.GetUserNamesListCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetUserNamesListCompletedEvent = ((GetUserNamesListCompletedEventHandler)(System.Delegate.Remove(this.GetUserNamesListCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetUserNamesListCompleted(object sender, GetUserNamesListCompletedEventArgs e) {
            GetUserNamesListCompletedEventHandler handler = this.GetUserNamesListCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetStatsLeftoversCompletedEventHandler GetStatsLeftoversCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetStatsLeftoversCompletedEvent = ((GetStatsLeftoversCompletedEventHandler)(System.Delegate.Combine(this.GetStatsLeftoversCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetStatsLeftoversCompletedEvent = ((GetStatsLeftoversCompletedEventHandler)(System.Delegate.Remove(this.GetStatsLeftoversCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetStatsLeftoversCompleted(object sender, GetStatsLeftoversCompletedEventArgs e) {
            GetStatsLeftoversCompletedEventHandler handler = this.GetStatsLeftoversCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetUpdatedTrStatsCompletedEventHandler GetUpdatedTrStatsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetUpdatedTrStatsCompletedEvent = ((GetUpdatedTrStatsCompletedEventHandler)(System.Delegate.Combine(this.GetUpdatedTrStatsCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetUpdatedTrStatsCompletedEvent = ((GetUpdatedTrStatsCompletedEventHandler)(System.Delegate.Remove(this.GetUpdatedTrStatsCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetUpdatedTrStatsCompleted(object sender, GetUpdatedTrStatsCompletedEventArgs e) {
            GetUpdatedTrStatsCompletedEventHandler handler = this.GetUpdatedTrStatsCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetStatsRecentCompletedEventHandler GetStatsRecentCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetStatsRecentCompletedEvent = ((GetStatsRecentCompletedEventHandler)(System.Delegate.Combine(this.GetStatsRecentCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetStatsRecentCompletedEvent = ((GetStatsRecentCompletedEventHandler)(System.Delegate.Remove(this.GetStatsRecentCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetStatsRecentCompleted(object sender, GetStatsRecentCompletedEventArgs e) {
            GetStatsRecentCompletedEventHandler handler = this.GetStatsRecentCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetStatsHistoryCompletedEventHandler GetStatsHistoryCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetStatsHistoryCompletedEvent = ((GetStatsHistoryCompletedEventHandler)(System.Delegate.Combine(this.GetStatsHistoryCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetStatsHistoryCompletedEvent = ((GetStatsHistoryCompletedEventHandler)(System.Delegate.Remove(this.GetStatsHistoryCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetStatsHistoryCompleted(object sender, GetStatsHistoryCompletedEventArgs e) {
            GetStatsHistoryCompletedEventHandler handler = this.GetStatsHistoryCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event SendReportsEmailsCompletedEventHandler SendReportsEmailsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.SendReportsEmailsCompletedEvent = ((SendReportsEmailsCompletedEventHandler)(System.Delegate.Combine(this.SendReportsEmailsCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.SendReportsEmailsCompletedEvent = ((SendReportsEmailsCompletedEventHandler)(System.Delegate.Remove(this.SendReportsEmailsCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_SendReportsEmailsCompleted(object sender, SendReportsEmailsCompletedEventArgs e) {
            SendReportsEmailsCompletedEventHandler handler = this.SendReportsEmailsCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event SendDocumentReportsEmailsCompletedEventHandler SendDocumentReportsEmailsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.SendDocumentReportsEmailsCompletedEvent = ((SendDocumentReportsEmailsCompletedEventHandler)(System.Delegate.Combine(this.SendDocumentReportsEmailsCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.SendDocumentReportsEmailsCompletedEvent = ((SendDocumentReportsEmailsCompletedEventHandler)(System.Delegate.Remove(this.SendDocumentReportsEmailsCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_SendDocumentReportsEmailsCompleted(object sender, SendDocumentReportsEmailsCompletedEventArgs e) {
            SendDocumentReportsEmailsCompletedEventHandler handler = this.SendDocumentReportsEmailsCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event NotifyUsersByEmailCompletedEventHandler NotifyUsersByEmailCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.NotifyUsersByEmailCompletedEvent = ((NotifyUsersByEmailCompletedEventHandler)(System.Delegate.Combine(this.NotifyUsersByEmailCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.NotifyUsersByEmailCompletedEvent = ((NotifyUsersByEmailCompletedEventHandler)(System.Delegate.Remove(this.NotifyUsersByEmailCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_NotifyUsersByEmailCompleted(object sender, NotifyUsersByEmailCompletedEventArgs e) {
            NotifyUsersByEmailCompletedEventHandler handler = this.NotifyUsersByEmailCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetStatsLeftoversForAsCompletedEventHandler GetStatsLeftoversForAsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetStatsLeftoversForAsCompletedEvent = ((GetStatsLeftoversForAsCompletedEventHandler)(System.Delegate.Combine(this.GetStatsLeftoversForAsCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetStatsLeftoversForAsCompletedEvent = ((GetStatsLeftoversForAsCompletedEventHandler)(System.Delegate.Remove(this.GetStatsLeftoversForAsCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetStatsLeftoversForAsCompleted(object sender, GetStatsLeftoversForAsCompletedEventArgs e) {
            GetStatsLeftoversForAsCompletedEventHandler handler = this.GetStatsLeftoversForAsCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetStatsForUserCompletedEventHandler GetStatsForUserCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetStatsForUserCompletedEvent = ((GetStatsForUserCompletedEventHandler)(System.Delegate.Combine(this.GetStatsForUserCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetStatsForUserCompletedEvent = ((GetStatsForUserCompletedEventHandler)(System.Delegate.Remove(this.GetStatsForUserCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetStatsForUserCompleted(object sender, GetStatsForUserCompletedEventArgs e) {
            GetStatsForUserCompletedEventHandler handler = this.GetStatsForUserCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event HistoryDumpCompletedEventHandler HistoryDumpCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.HistoryDumpCompletedEvent = ((HistoryDumpCompletedEventHandler)(System.Delegate.Combine(this.HistoryDumpCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.HistoryDumpCompletedEvent = ((HistoryDumpCompletedEventHandler)(System.Delegate.Remove(this.HistoryDumpCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_HistoryDumpCompleted(object sender, HistoryDumpCompletedEventArgs e) {
            HistoryDumpCompletedEventHandler handler = this.HistoryDumpCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetTranslationCompletedEventHandler GetTranslationCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetTranslationCompletedEvent = ((GetTranslationCompletedEventHandler)(System.Delegate.Combine(this.GetTranslationCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetTranslationCompletedEvent = ((GetTranslationCompletedEventHandler)(System.Delegate.Remove(this.GetTranslationCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetTranslationCompleted(object sender, GetTranslationCompletedEventArgs e) {
            GetTranslationCompletedEventHandler handler = this.GetTranslationCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event CreateDocPackCompletedEventHandler CreateDocPackCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.CreateDocPackCompletedEvent = ((CreateDocPackCompletedEventHandler)(System.Delegate.Combine(this.CreateDocPackCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.CreateDocPackCompletedEvent = ((CreateDocPackCompletedEventHandler)(System.Delegate.Remove(this.CreateDocPackCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_CreateDocPackCompleted(object sender, CreateDocPackCompletedEventArgs e) {
            CreateDocPackCompletedEventHandler handler = this.CreateDocPackCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event DeleteDocPackCompletedEventHandler DeleteDocPackCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.DeleteDocPackCompletedEvent = ((DeleteDocPackCompletedEventHandler)(System.Delegate.Combine(this.DeleteDocPackCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.DeleteDocPackCompletedEvent = ((DeleteDocPackCompletedEventHandler)(System.Delegate.Remove(this.DeleteDocPackCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_DeleteDocPackCompleted(object sender, DeleteDocPackCompletedEventArgs e) {
            DeleteDocPackCompletedEventHandler handler = this.DeleteDocPackCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event EditDocPackCompletedEventHandler EditDocPackCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.EditDocPackCompletedEvent = ((EditDocPackCompletedEventHandler)(System.Delegate.Combine(this.EditDocPackCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.EditDocPackCompletedEvent = ((EditDocPackCompletedEventHandler)(System.Delegate.Remove(this.EditDocPackCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_EditDocPackCompleted(object sender, EditDocPackCompletedEventArgs e) {
            EditDocPackCompletedEventHandler handler = this.EditDocPackCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetAllDocPacksCompletedEventHandler GetAllDocPacksCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetAllDocPacksCompletedEvent = ((GetAllDocPacksCompletedEventHandler)(System.Delegate.Combine(this.GetAllDocPacksCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetAllDocPacksCompletedEvent = ((GetAllDocPacksCompletedEventHandler)(System.Delegate.Remove(this.GetAllDocPacksCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetAllDocPacksCompleted(object sender, GetAllDocPacksCompletedEventArgs e) {
            GetAllDocPacksCompletedEventHandler handler = this.GetAllDocPacksCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetAllDocInfosCompletedEventHandler GetAllDocInfosCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetAllDocInfosCompletedEvent = ((GetAllDocInfosCompletedEventHandler)(System.Delegate.Combine(this.GetAllDocInfosCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetAllDocInfosCompletedEvent = ((GetAllDocInfosCompletedEventHandler)(System.Delegate.Remove(this.GetAllDocInfosCompletedEvent, value)));
            }
        }
        
        /// <remarks/>
        protected void raise_GetAllDocInfosCompleted(object sender, GetAllDocInfosCompletedEventArgs e) {
            GetAllDocInfosCompletedEventHandler handler = this.GetAllDocInfosCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
    }
}

#pragma warning restore 1591
