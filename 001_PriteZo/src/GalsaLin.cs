#pragma warning disable 1591

namespace PriteZo {
    using System;
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.3038")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="BasicHttpBinding_IGalsaLin", Namespace="http://tempuri.org/")]
    public class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback ChangeRecordOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetTranslationReqOperationCompleted;
        
        private System.Threading.SendOrPostCallback DelTranslationReqOperationCompleted;
        
        private System.Threading.SendOrPostCallback UpdateTranslationReqOperationCompleted;
        
        private System.Threading.SendOrPostCallback ForgotPasswordOperationCompleted;
        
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
        
        private ChangeRecordCompletedEventHandler changeRecordCompleted;
        
        private GetTranslationReqCompletedEventHandler getTranslationReqCompleted;
        
        private DelTranslationReqCompletedEventHandler delTranslationReqCompleted;
        
        private UpdateTranslationReqCompletedEventHandler updateTranslationReqCompleted;
        
        private ForgotPasswordCompletedEventHandler forgotPasswordCompleted;
        
        private UserLoginTestCompletedEventHandler userLoginTestCompleted;
        
        private GetUserListCompletedEventHandler getUserListCompleted;
        
        private DeleteUserCompletedEventHandler deleteUserCompleted;
        
        private CreateUserCompletedEventHandler createUserCompleted;
        
        private GetUserInfoCompletedEventHandler getUserInfoCompleted;
        
        private SetUserInfoCompletedEventHandler setUserInfoCompleted;
        
        private ResetUserPassCompletedEventHandler resetUserPassCompleted;
        
        private GetMDBFilesCompletedEventHandler getMDBFilesCompleted;
        
        private AddPermissionCompletedEventHandler addPermissionCompleted;
        
        private RemPermissionCompletedEventHandler remPermissionCompleted;
        
        private GetPermissionsCompletedEventHandler getPermissionsCompleted;
        
        private GetGoogleLangIdsCompletedEventHandler getGoogleLangIdsCompleted;
        
        private GetBingLangIdsCompletedEventHandler getBingLangIdsCompleted;
        
        private GetLangNamesCompletedEventHandler getLangNamesCompleted;
        
        private GetAllColumnsCompletedEventHandler getAllColumnsCompleted;
        
        private GetUserPrefCompletedEventHandler getUserPrefCompleted;
        
        private SetUserPrefCompletedEventHandler setUserPrefCompleted;
        
        private GetLastQuerysIdCompletedEventHandler getLastQuerysIdCompleted;
        
        private SetLastQuerysIdCompletedEventHandler setLastQuerysIdCompleted;
        
        private SkipQueryIdCompletedEventHandler skipQueryIdCompleted;
        
        private ResetSkippedStringsCompletedEventHandler resetSkippedStringsCompleted;
        
        private GetSkippedStringsNbCompletedEventHandler getSkippedStringsNbCompleted;
        
        private GetUntranslatedStringsNbCompletedEventHandler getUntranslatedStringsNbCompleted;
        
        private GetStringToTranslateCompletedEventHandler getStringToTranslateCompleted;
        
        private FindStringCompletedEventHandler findStringCompleted;
        
        private UpdateMDBCompletedEventHandler updateMDBCompleted;
        
        private UpdateMDB2CompletedEventHandler updateMDB2Completed;
        
        private UploadTranslationCompletedEventHandler uploadTranslationCompleted;
        
        private CloseMDBSCompletedEventHandler closeMDBSCompleted;
        
        private SendUserDetailsEmailCompletedEventHandler sendUserDetailsEmailCompleted;
        
        private SendTranslationRequestsEmailCompletedEventHandler sendTranslationRequestsEmailCompleted;
        
        private DebugTestCompletedEventHandler debugTestCompleted;

        public event ChangeRecordCompletedEventHandler ChangeRecordCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.changeRecordCompleted = ((ChangeRecordCompletedEventHandler)(System.Delegate.Combine(this.changeRecordCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.changeRecordCompleted = ((ChangeRecordCompletedEventHandler)(System.Delegate.Remove(this.changeRecordCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_ChangeRecordCompleted(object value0, ChangeRecordCompletedEventArgs value1) {
            ChangeRecordCompletedEventHandler t = null;
            t = this.changeRecordCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetTranslationReqCompletedEventHandler GetTranslationReqCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getTranslationReqCompleted = ((GetTranslationReqCompletedEventHandler)(System.Delegate.Combine(this.getTranslationReqCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getTranslationReqCompleted = ((GetTranslationReqCompletedEventHandler)(System.Delegate.Remove(this.getTranslationReqCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetTranslationReqCompleted(object value0, GetTranslationReqCompletedEventArgs value1) {
            GetTranslationReqCompletedEventHandler t = null;
            t = this.getTranslationReqCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event DelTranslationReqCompletedEventHandler DelTranslationReqCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.delTranslationReqCompleted = ((DelTranslationReqCompletedEventHandler)(System.Delegate.Combine(this.delTranslationReqCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.delTranslationReqCompleted = ((DelTranslationReqCompletedEventHandler)(System.Delegate.Remove(this.delTranslationReqCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_DelTranslationReqCompleted(object value0, DelTranslationReqCompletedEventArgs value1) {
            DelTranslationReqCompletedEventHandler t = null;
            t = this.delTranslationReqCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event UpdateTranslationReqCompletedEventHandler UpdateTranslationReqCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.updateTranslationReqCompleted = ((UpdateTranslationReqCompletedEventHandler)(System.Delegate.Combine(this.updateTranslationReqCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.updateTranslationReqCompleted = ((UpdateTranslationReqCompletedEventHandler)(System.Delegate.Remove(this.updateTranslationReqCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_UpdateTranslationReqCompleted(object value0, UpdateTranslationReqCompletedEventArgs value1) {
            UpdateTranslationReqCompletedEventHandler t = null;
            t = this.updateTranslationReqCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event ForgotPasswordCompletedEventHandler ForgotPasswordCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.forgotPasswordCompleted = ((ForgotPasswordCompletedEventHandler)(System.Delegate.Combine(this.forgotPasswordCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.forgotPasswordCompleted = ((ForgotPasswordCompletedEventHandler)(System.Delegate.Remove(this.forgotPasswordCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_ForgotPasswordCompleted(object value0, ForgotPasswordCompletedEventArgs value1) {
            ForgotPasswordCompletedEventHandler t = null;
            t = this.forgotPasswordCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event UserLoginTestCompletedEventHandler UserLoginTestCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.userLoginTestCompleted = ((UserLoginTestCompletedEventHandler)(System.Delegate.Combine(this.userLoginTestCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.userLoginTestCompleted = ((UserLoginTestCompletedEventHandler)(System.Delegate.Remove(this.userLoginTestCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_UserLoginTestCompleted(object value0, UserLoginTestCompletedEventArgs value1) {
            UserLoginTestCompletedEventHandler t = null;
            t = this.userLoginTestCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetUserListCompletedEventHandler GetUserListCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getUserListCompleted = ((GetUserListCompletedEventHandler)(System.Delegate.Combine(this.getUserListCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getUserListCompleted = ((GetUserListCompletedEventHandler)(System.Delegate.Remove(this.getUserListCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetUserListCompleted(object value0, GetUserListCompletedEventArgs value1) {
            GetUserListCompletedEventHandler t = null;
            t = this.getUserListCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event DeleteUserCompletedEventHandler DeleteUserCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.deleteUserCompleted = ((DeleteUserCompletedEventHandler)(System.Delegate.Combine(this.deleteUserCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.deleteUserCompleted = ((DeleteUserCompletedEventHandler)(System.Delegate.Remove(this.deleteUserCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_DeleteUserCompleted(object value0, DeleteUserCompletedEventArgs value1) {
            DeleteUserCompletedEventHandler t = null;
            t = this.deleteUserCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event CreateUserCompletedEventHandler CreateUserCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.createUserCompleted = ((CreateUserCompletedEventHandler)(System.Delegate.Combine(this.createUserCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.createUserCompleted = ((CreateUserCompletedEventHandler)(System.Delegate.Remove(this.createUserCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_CreateUserCompleted(object value0, CreateUserCompletedEventArgs value1) {
            CreateUserCompletedEventHandler t = null;
            t = this.createUserCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetUserInfoCompletedEventHandler GetUserInfoCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getUserInfoCompleted = ((GetUserInfoCompletedEventHandler)(System.Delegate.Combine(this.getUserInfoCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getUserInfoCompleted = ((GetUserInfoCompletedEventHandler)(System.Delegate.Remove(this.getUserInfoCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetUserInfoCompleted(object value0, GetUserInfoCompletedEventArgs value1) {
            GetUserInfoCompletedEventHandler t = null;
            t = this.getUserInfoCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event SetUserInfoCompletedEventHandler SetUserInfoCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.setUserInfoCompleted = ((SetUserInfoCompletedEventHandler)(System.Delegate.Combine(this.setUserInfoCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.setUserInfoCompleted = ((SetUserInfoCompletedEventHandler)(System.Delegate.Remove(this.setUserInfoCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_SetUserInfoCompleted(object value0, SetUserInfoCompletedEventArgs value1) {
            SetUserInfoCompletedEventHandler t = null;
            t = this.setUserInfoCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event ResetUserPassCompletedEventHandler ResetUserPassCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.resetUserPassCompleted = ((ResetUserPassCompletedEventHandler)(System.Delegate.Combine(this.resetUserPassCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.resetUserPassCompleted = ((ResetUserPassCompletedEventHandler)(System.Delegate.Remove(this.resetUserPassCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_ResetUserPassCompleted(object value0, ResetUserPassCompletedEventArgs value1) {
            ResetUserPassCompletedEventHandler t = null;
            t = this.resetUserPassCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetMDBFilesCompletedEventHandler GetMDBFilesCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getMDBFilesCompleted = ((GetMDBFilesCompletedEventHandler)(System.Delegate.Combine(this.getMDBFilesCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getMDBFilesCompleted = ((GetMDBFilesCompletedEventHandler)(System.Delegate.Remove(this.getMDBFilesCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetMDBFilesCompleted(object value0, GetMDBFilesCompletedEventArgs value1) {
            GetMDBFilesCompletedEventHandler t = null;
            t = this.getMDBFilesCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event AddPermissionCompletedEventHandler AddPermissionCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.addPermissionCompleted = ((AddPermissionCompletedEventHandler)(System.Delegate.Combine(this.addPermissionCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.addPermissionCompleted = ((AddPermissionCompletedEventHandler)(System.Delegate.Remove(this.addPermissionCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_AddPermissionCompleted(object value0, AddPermissionCompletedEventArgs value1) {
            AddPermissionCompletedEventHandler t = null;
            t = this.addPermissionCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event RemPermissionCompletedEventHandler RemPermissionCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.remPermissionCompleted = ((RemPermissionCompletedEventHandler)(System.Delegate.Combine(this.remPermissionCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.remPermissionCompleted = ((RemPermissionCompletedEventHandler)(System.Delegate.Remove(this.remPermissionCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_RemPermissionCompleted(object value0, RemPermissionCompletedEventArgs value1) {
            RemPermissionCompletedEventHandler t = null;
            t = this.remPermissionCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetPermissionsCompletedEventHandler GetPermissionsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getPermissionsCompleted = ((GetPermissionsCompletedEventHandler)(System.Delegate.Combine(this.getPermissionsCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getPermissionsCompleted = ((GetPermissionsCompletedEventHandler)(System.Delegate.Remove(this.getPermissionsCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetPermissionsCompleted(object value0, GetPermissionsCompletedEventArgs value1) {
            GetPermissionsCompletedEventHandler t = null;
            t = this.getPermissionsCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetGoogleLangIdsCompletedEventHandler GetGoogleLangIdsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getGoogleLangIdsCompleted = ((GetGoogleLangIdsCompletedEventHandler)(System.Delegate.Combine(this.getGoogleLangIdsCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getGoogleLangIdsCompleted = ((GetGoogleLangIdsCompletedEventHandler)(System.Delegate.Remove(this.getGoogleLangIdsCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetGoogleLangIdsCompleted(object value0, GetGoogleLangIdsCompletedEventArgs value1) {
            GetGoogleLangIdsCompletedEventHandler t = null;
            t = this.getGoogleLangIdsCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetBingLangIdsCompletedEventHandler GetBingLangIdsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getBingLangIdsCompleted = ((GetBingLangIdsCompletedEventHandler)(System.Delegate.Combine(this.getBingLangIdsCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getBingLangIdsCompleted = ((GetBingLangIdsCompletedEventHandler)(System.Delegate.Remove(this.getBingLangIdsCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetBingLangIdsCompleted(object value0, GetBingLangIdsCompletedEventArgs value1) {
            GetBingLangIdsCompletedEventHandler t = null;
            t = this.getBingLangIdsCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetLangNamesCompletedEventHandler GetLangNamesCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getLangNamesCompleted = ((GetLangNamesCompletedEventHandler)(System.Delegate.Combine(this.getLangNamesCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getLangNamesCompleted = ((GetLangNamesCompletedEventHandler)(System.Delegate.Remove(this.getLangNamesCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetLangNamesCompleted(object value0, GetLangNamesCompletedEventArgs value1) {
            GetLangNamesCompletedEventHandler t = null;
            t = this.getLangNamesCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetAllColumnsCompletedEventHandler GetAllColumnsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getAllColumnsCompleted = ((GetAllColumnsCompletedEventHandler)(System.Delegate.Combine(this.getAllColumnsCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getAllColumnsCompleted = ((GetAllColumnsCompletedEventHandler)(System.Delegate.Remove(this.getAllColumnsCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetAllColumnsCompleted(object value0, GetAllColumnsCompletedEventArgs value1) {
            GetAllColumnsCompletedEventHandler t = null;
            t = this.getAllColumnsCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetUserPrefCompletedEventHandler GetUserPrefCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getUserPrefCompleted = ((GetUserPrefCompletedEventHandler)(System.Delegate.Combine(this.getUserPrefCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getUserPrefCompleted = ((GetUserPrefCompletedEventHandler)(System.Delegate.Remove(this.getUserPrefCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetUserPrefCompleted(object value0, GetUserPrefCompletedEventArgs value1) {
            GetUserPrefCompletedEventHandler t = null;
            t = this.getUserPrefCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event SetUserPrefCompletedEventHandler SetUserPrefCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.setUserPrefCompleted = ((SetUserPrefCompletedEventHandler)(System.Delegate.Combine(this.setUserPrefCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.setUserPrefCompleted = ((SetUserPrefCompletedEventHandler)(System.Delegate.Remove(this.setUserPrefCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_SetUserPrefCompleted(object value0, System.ComponentModel.AsyncCompletedEventArgs value1) {
            SetUserPrefCompletedEventHandler t = null;
            t = this.setUserPrefCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetLastQuerysIdCompletedEventHandler GetLastQuerysIdCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getLastQuerysIdCompleted = ((GetLastQuerysIdCompletedEventHandler)(System.Delegate.Combine(this.getLastQuerysIdCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getLastQuerysIdCompleted = ((GetLastQuerysIdCompletedEventHandler)(System.Delegate.Remove(this.getLastQuerysIdCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetLastQuerysIdCompleted(object value0, GetLastQuerysIdCompletedEventArgs value1) {
            GetLastQuerysIdCompletedEventHandler t = null;
            t = this.getLastQuerysIdCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event SetLastQuerysIdCompletedEventHandler SetLastQuerysIdCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.setLastQuerysIdCompleted = ((SetLastQuerysIdCompletedEventHandler)(System.Delegate.Combine(this.setLastQuerysIdCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.setLastQuerysIdCompleted = ((SetLastQuerysIdCompletedEventHandler)(System.Delegate.Remove(this.setLastQuerysIdCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_SetLastQuerysIdCompleted(object value0, SetLastQuerysIdCompletedEventArgs value1) {
            SetLastQuerysIdCompletedEventHandler t = null;
            t = this.setLastQuerysIdCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event SkipQueryIdCompletedEventHandler SkipQueryIdCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.skipQueryIdCompleted = ((SkipQueryIdCompletedEventHandler)(System.Delegate.Combine(this.skipQueryIdCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.skipQueryIdCompleted = ((SkipQueryIdCompletedEventHandler)(System.Delegate.Remove(this.skipQueryIdCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_SkipQueryIdCompleted(object value0, SkipQueryIdCompletedEventArgs value1) {
            SkipQueryIdCompletedEventHandler t = null;
            t = this.skipQueryIdCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event ResetSkippedStringsCompletedEventHandler ResetSkippedStringsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.resetSkippedStringsCompleted = ((ResetSkippedStringsCompletedEventHandler)(System.Delegate.Combine(this.resetSkippedStringsCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.resetSkippedStringsCompleted = ((ResetSkippedStringsCompletedEventHandler)(System.Delegate.Remove(this.resetSkippedStringsCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_ResetSkippedStringsCompleted(object value0, ResetSkippedStringsCompletedEventArgs value1) {
            ResetSkippedStringsCompletedEventHandler t = null;
            t = this.resetSkippedStringsCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetSkippedStringsNbCompletedEventHandler GetSkippedStringsNbCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getSkippedStringsNbCompleted = ((GetSkippedStringsNbCompletedEventHandler)(System.Delegate.Combine(this.getSkippedStringsNbCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getSkippedStringsNbCompleted = ((GetSkippedStringsNbCompletedEventHandler)(System.Delegate.Remove(this.getSkippedStringsNbCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetSkippedStringsNbCompleted(object value0, GetSkippedStringsNbCompletedEventArgs value1) {
            GetSkippedStringsNbCompletedEventHandler t = null;
            t = this.getSkippedStringsNbCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetUntranslatedStringsNbCompletedEventHandler GetUntranslatedStringsNbCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getUntranslatedStringsNbCompleted = ((GetUntranslatedStringsNbCompletedEventHandler)(System.Delegate.Combine(this.getUntranslatedStringsNbCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getUntranslatedStringsNbCompleted = ((GetUntranslatedStringsNbCompletedEventHandler)(System.Delegate.Remove(this.getUntranslatedStringsNbCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetUntranslatedStringsNbCompleted(object value0, GetUntranslatedStringsNbCompletedEventArgs value1) {
            GetUntranslatedStringsNbCompletedEventHandler t = null;
            t = this.getUntranslatedStringsNbCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event GetStringToTranslateCompletedEventHandler GetStringToTranslateCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.getStringToTranslateCompleted = ((GetStringToTranslateCompletedEventHandler)(System.Delegate.Combine(this.getStringToTranslateCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.getStringToTranslateCompleted = ((GetStringToTranslateCompletedEventHandler)(System.Delegate.Remove(this.getStringToTranslateCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_GetStringToTranslateCompleted(object value0, GetStringToTranslateCompletedEventArgs value1) {
            GetStringToTranslateCompletedEventHandler t = null;
            t = this.getStringToTranslateCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event FindStringCompletedEventHandler FindStringCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.findStringCompleted = ((FindStringCompletedEventHandler)(System.Delegate.Combine(this.findStringCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.findStringCompleted = ((FindStringCompletedEventHandler)(System.Delegate.Remove(this.findStringCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_FindStringCompleted(object value0, FindStringCompletedEventArgs value1) {
            FindStringCompletedEventHandler t = null;
            t = this.findStringCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event UpdateMDBCompletedEventHandler UpdateMDBCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.updateMDBCompleted = ((UpdateMDBCompletedEventHandler)(System.Delegate.Combine(this.updateMDBCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.updateMDBCompleted = ((UpdateMDBCompletedEventHandler)(System.Delegate.Remove(this.updateMDBCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_UpdateMDBCompleted(object value0, UpdateMDBCompletedEventArgs value1) {
            UpdateMDBCompletedEventHandler t = null;
            t = this.updateMDBCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event UpdateMDB2CompletedEventHandler UpdateMDB2Completed {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.updateMDB2Completed = ((UpdateMDB2CompletedEventHandler)(System.Delegate.Combine(this.updateMDB2Completed, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.updateMDB2Completed = ((UpdateMDB2CompletedEventHandler)(System.Delegate.Remove(this.updateMDB2Completed, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_UpdateMDB2Completed(object value0, UpdateMDB2CompletedEventArgs value1) {
            UpdateMDB2CompletedEventHandler t = null;
            t = this.updateMDB2Completed;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event UploadTranslationCompletedEventHandler UploadTranslationCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.uploadTranslationCompleted = ((UploadTranslationCompletedEventHandler)(System.Delegate.Combine(this.uploadTranslationCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.uploadTranslationCompleted = ((UploadTranslationCompletedEventHandler)(System.Delegate.Remove(this.uploadTranslationCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_UploadTranslationCompleted(object value0, UploadTranslationCompletedEventArgs value1) {
            UploadTranslationCompletedEventHandler t = null;
            t = this.uploadTranslationCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event CloseMDBSCompletedEventHandler CloseMDBSCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.closeMDBSCompleted = ((CloseMDBSCompletedEventHandler)(System.Delegate.Combine(this.closeMDBSCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.closeMDBSCompleted = ((CloseMDBSCompletedEventHandler)(System.Delegate.Remove(this.closeMDBSCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_CloseMDBSCompleted(object value0, CloseMDBSCompletedEventArgs value1) {
            CloseMDBSCompletedEventHandler t = null;
            t = this.closeMDBSCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event SendUserDetailsEmailCompletedEventHandler SendUserDetailsEmailCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.sendUserDetailsEmailCompleted = ((SendUserDetailsEmailCompletedEventHandler)(System.Delegate.Combine(this.sendUserDetailsEmailCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.sendUserDetailsEmailCompleted = ((SendUserDetailsEmailCompletedEventHandler)(System.Delegate.Remove(this.sendUserDetailsEmailCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_SendUserDetailsEmailCompleted(object value0, SendUserDetailsEmailCompletedEventArgs value1) {
            SendUserDetailsEmailCompletedEventHandler t = null;
            t = this.sendUserDetailsEmailCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event SendTranslationRequestsEmailCompletedEventHandler SendTranslationRequestsEmailCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.sendTranslationRequestsEmailCompleted = ((SendTranslationRequestsEmailCompletedEventHandler)(System.Delegate.Combine(this.sendTranslationRequestsEmailCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.sendTranslationRequestsEmailCompleted = ((SendTranslationRequestsEmailCompletedEventHandler)(System.Delegate.Remove(this.sendTranslationRequestsEmailCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_SendTranslationRequestsEmailCompleted(object value0, SendTranslationRequestsEmailCompletedEventArgs value1) {
            SendTranslationRequestsEmailCompletedEventHandler t = null;
            t = this.sendTranslationRequestsEmailCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public event DebugTestCompletedEventHandler DebugTestCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.debugTestCompleted = ((DebugTestCompletedEventHandler)(System.Delegate.Combine(this.debugTestCompleted, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.debugTestCompleted = ((DebugTestCompletedEventHandler)(System.Delegate.Remove(this.debugTestCompleted, value)));
            }
        }
        
        [System.Runtime.CompilerServices.SpecialName()]
        protected void raise_DebugTestCompleted(object value0, DebugTestCompletedEventArgs value1) {
            DebugTestCompletedEventHandler t = null;
            t = this.debugTestCompleted;
            if ((t != null)) {
                t(value0, value1);
            }
        }
        
        public GalsaLin() {
            this.Url = "http://translation.service.example/svc/GalsaLin.svc";
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/ChangeRecord", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string ChangeRecord([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbname, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbtable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbcol1, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbcol2, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] FindResult record) {
            object[] results = this.Invoke("ChangeRecord", new object[] {
                        strUser,
                        strPass,
                        dbname,
                        dbtable,
                        dbcol1,
                        dbcol2,
                        record});
            return ((string)(results[0]));
        }
        
        public System.IAsyncResult BeginChangeRecord(string strUser, string strPass, string dbname, string dbtable, string dbcol1, string dbcol2, FindResult record, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("ChangeRecord", new object[] {
                        strUser,
                        strPass,
                        dbname,
                        dbtable,
                        dbcol1,
                        dbcol2,
                        record}, callback, asyncState);
        }
        
        public string EndChangeRecord(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        public void ChangeRecordAsync(string strUser, string strPass, string dbname, string dbtable, string dbcol1, string dbcol2, FindResult record, object userState) {
            if ((this.ChangeRecordOperationCompleted == null)) {
                this.ChangeRecordOperationCompleted = new System.Threading.SendOrPostCallback(this.OnChangeRecordOperationCompleted);
            }
            this.InvokeAsync("ChangeRecord", new object[] {
                        strUser,
                        strPass,
                        dbname,
                        dbtable,
                        dbcol1,
                        dbcol2,
                        record}, this.ChangeRecordOperationCompleted, userState);
        }
        
        public void ChangeRecordAsync(string strUser, string strPass, string dbname, string dbtable, string dbcol1, string dbcol2, FindResult record) {
            this.ChangeRecordAsync(strUser, strPass, dbname, dbtable, dbcol1, dbcol2, record, null);
        }
        
        private void OnChangeRecordOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_ChangeRecordCompleted(this, new ChangeRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetTranslationReq", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public TranslationInfoShort[] GetTranslationReq([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass) {
            object[] results = this.Invoke("GetTranslationReq", new object[] {
                        strUser,
                        strPass});
            return ((TranslationInfoShort[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetTranslationReq(string strUser, string strPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetTranslationReq", new object[] {
                        strUser,
                        strPass}, callback, asyncState);
        }
        
        public TranslationInfoShort[] EndGetTranslationReq(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((TranslationInfoShort[])(results[0]));
        }
        
        public void GetTranslationReqAsync(string strUser, string strPass, object userState) {
            if ((this.GetTranslationReqOperationCompleted == null)) {
                this.GetTranslationReqOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetTranslationReqOperationCompleted);
            }
            this.InvokeAsync("GetTranslationReq", new object[] {
                        strUser,
                        strPass}, this.GetTranslationReqOperationCompleted, userState);
        }
        
        public void GetTranslationReqAsync(string strUser, string strPass) {
            this.GetTranslationReqAsync(strUser, strPass, null);
        }
        
        private void OnGetTranslationReqOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetTranslationReqCompleted(this, new GetTranslationReqCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DelTranslationReq", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void DelTranslationReq([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] [System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable=false)] int[] reqIdList, ref int DelTranslationReqResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool DelTranslationReqResultSpecified) {
            object[] results = this.Invoke("DelTranslationReq", new object[] {
                        strUser,
                        strPass,
                        reqIdList});
            DelTranslationReqResult = ((int)(results[0]));
            DelTranslationReqResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginDelTranslationReq(string strUser, string strPass, int[] reqIdList, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DelTranslationReq", new object[] {
                        strUser,
                        strPass,
                        reqIdList}, callback, asyncState);
        }
        
        public void EndDelTranslationReq(System.IAsyncResult asyncResult, ref int DelTranslationReqResult, ref bool DelTranslationReqResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            DelTranslationReqResult = ((int)(results[0]));
            DelTranslationReqResultSpecified = ((bool)(results[1]));
        }
        
        public void DelTranslationReqAsync(string strUser, string strPass, int[] reqIdList, object userState) {
            if ((this.DelTranslationReqOperationCompleted == null)) {
                this.DelTranslationReqOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDelTranslationReqOperationCompleted);
            }
            this.InvokeAsync("DelTranslationReq", new object[] {
                        strUser,
                        strPass,
                        reqIdList}, this.DelTranslationReqOperationCompleted, userState);
        }
        
        public void DelTranslationReqAsync(string strUser, string strPass, int[] reqIdList) {
            this.DelTranslationReqAsync(strUser, strPass, reqIdList, null);
        }
        
        private void OnDelTranslationReqOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_DelTranslationReqCompleted(this, new DelTranslationReqCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UpdateTranslationReq", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void UpdateTranslationReq([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] [System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")] TranslationInfoShort[] reqList, ref int UpdateTranslationReqResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool UpdateTranslationReqResultSpecified) {
            object[] results = this.Invoke("UpdateTranslationReq", new object[] {
                        strUser,
                        strPass,
                        reqList});
            UpdateTranslationReqResult = ((int)(results[0]));
            UpdateTranslationReqResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginUpdateTranslationReq(string strUser, string strPass, TranslationInfoShort[] reqList, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("UpdateTranslationReq", new object[] {
                        strUser,
                        strPass,
                        reqList}, callback, asyncState);
        }
        
        public void EndUpdateTranslationReq(System.IAsyncResult asyncResult, ref int UpdateTranslationReqResult, ref bool UpdateTranslationReqResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            UpdateTranslationReqResult = ((int)(results[0]));
            UpdateTranslationReqResultSpecified = ((bool)(results[1]));
        }
        
        public void UpdateTranslationReqAsync(string strUser, string strPass, TranslationInfoShort[] reqList, object userState) {
            if ((this.UpdateTranslationReqOperationCompleted == null)) {
                this.UpdateTranslationReqOperationCompleted = new System.Threading.SendOrPostCallback(this.OnUpdateTranslationReqOperationCompleted);
            }
            this.InvokeAsync("UpdateTranslationReq", new object[] {
                        strUser,
                        strPass,
                        reqList}, this.UpdateTranslationReqOperationCompleted, userState);
        }
        
        public void UpdateTranslationReqAsync(string strUser, string strPass, TranslationInfoShort[] reqList) {
            this.UpdateTranslationReqAsync(strUser, strPass, reqList, null);
        }
        
        private void OnUpdateTranslationReqOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_UpdateTranslationReqCompleted(this, new UpdateTranslationReqCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/ForgotPassword", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void ForgotPassword([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string userEmail, ref bool ForgotPasswordResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool ForgotPasswordResultSpecified) {
            object[] results = this.Invoke("ForgotPassword", new object[] {
                        userEmail});
            ForgotPasswordResult = ((bool)(results[0]));
            ForgotPasswordResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginForgotPassword(string userEmail, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("ForgotPassword", new object[] {
                        userEmail}, callback, asyncState);
        }
        
        public void EndForgotPassword(System.IAsyncResult asyncResult, ref bool ForgotPasswordResult, ref bool ForgotPasswordResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            ForgotPasswordResult = ((bool)(results[0]));
            ForgotPasswordResultSpecified = ((bool)(results[1]));
        }
        
        public void ForgotPasswordAsync(string userEmail, object userState) {
            if ((this.ForgotPasswordOperationCompleted == null)) {
                this.ForgotPasswordOperationCompleted = new System.Threading.SendOrPostCallback(this.OnForgotPasswordOperationCompleted);
            }
            this.InvokeAsync("ForgotPassword", new object[] {
                        userEmail}, this.ForgotPasswordOperationCompleted, userState);
        }
        
        public void ForgotPasswordAsync(string userEmail) {
            this.ForgotPasswordAsync(userEmail, null);
        }
        
        private void OnForgotPasswordOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_ForgotPasswordCompleted(this, new ForgotPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UserLoginTest", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void UserLoginTest([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string crtUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string crtPass, ref bool UserLoginTestResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool UserLoginTestResultSpecified) {
            object[] results = this.Invoke("UserLoginTest", new object[] {
                        crtUser,
                        crtPass});
            UserLoginTestResult = ((bool)(results[0]));
            UserLoginTestResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginUserLoginTest(string crtUser, string crtPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("UserLoginTest", new object[] {
                        crtUser,
                        crtPass}, callback, asyncState);
        }
        
        public void EndUserLoginTest(System.IAsyncResult asyncResult, ref bool UserLoginTestResult, ref bool UserLoginTestResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            UserLoginTestResult = ((bool)(results[0]));
            UserLoginTestResultSpecified = ((bool)(results[1]));
        }
        
        public void UserLoginTestAsync(string crtUser, string crtPass, object userState) {
            if ((this.UserLoginTestOperationCompleted == null)) {
                this.UserLoginTestOperationCompleted = new System.Threading.SendOrPostCallback(this.OnUserLoginTestOperationCompleted);
            }
            this.InvokeAsync("UserLoginTest", new object[] {
                        crtUser,
                        crtPass}, this.UserLoginTestOperationCompleted, userState);
        }
        
        public void UserLoginTestAsync(string crtUser, string crtPass) {
            this.UserLoginTestAsync(crtUser, crtPass, null);
        }
        
        private void OnUserLoginTestOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_UserLoginTestCompleted(this, new UserLoginTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUserList", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public string[] GetUserList([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string adminPass) {
            object[] results = this.Invoke("GetUserList", new object[] {
                        adminPass});
            return ((string[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetUserList(string adminPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetUserList", new object[] {
                        adminPass}, callback, asyncState);
        }
        
        public string[] EndGetUserList(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string[])(results[0]));
        }
        
        public void GetUserListAsync(string adminPass, object userState) {
            if ((this.GetUserListOperationCompleted == null)) {
                this.GetUserListOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetUserListOperationCompleted);
            }
            this.InvokeAsync("GetUserList", new object[] {
                        adminPass}, this.GetUserListOperationCompleted, userState);
        }
        
        public void GetUserListAsync(string adminPass) {
            this.GetUserListAsync(adminPass, null);
        }
        
        private void OnGetUserListOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetUserListCompleted(this, new GetUserListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DeleteUser", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void DeleteUser([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string adminPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string UserToRemove, ref int DeleteUserResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool DeleteUserResultSpecified) {
            object[] results = this.Invoke("DeleteUser", new object[] {
                        adminPass,
                        UserToRemove});
            DeleteUserResult = ((int)(results[0]));
            DeleteUserResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginDeleteUser(string adminPass, string UserToRemove, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DeleteUser", new object[] {
                        adminPass,
                        UserToRemove}, callback, asyncState);
        }
        
        public void EndDeleteUser(System.IAsyncResult asyncResult, ref int DeleteUserResult, ref bool DeleteUserResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            DeleteUserResult = ((int)(results[0]));
            DeleteUserResultSpecified = ((bool)(results[1]));
        }
        
        public void DeleteUserAsync(string adminPass, string UserToRemove, object userState) {
            if ((this.DeleteUserOperationCompleted == null)) {
                this.DeleteUserOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDeleteUserOperationCompleted);
            }
            this.InvokeAsync("DeleteUser", new object[] {
                        adminPass,
                        UserToRemove}, this.DeleteUserOperationCompleted, userState);
        }
        
        public void DeleteUserAsync(string adminPass, string UserToRemove) {
            this.DeleteUserAsync(adminPass, UserToRemove, null);
        }
        
        private void OnDeleteUserOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_DeleteUserCompleted(this, new DeleteUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/CreateUser", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void CreateUser([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string adminPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string newUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string newPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] UserInfo userInfo, ref bool CreateUserResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool CreateUserResultSpecified) {
            object[] results = this.Invoke("CreateUser", new object[] {
                        adminPass,
                        newUser,
                        newPass,
                        userInfo});
            CreateUserResult = ((bool)(results[0]));
            CreateUserResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginCreateUser(string adminPass, string newUser, string newPass, UserInfo userInfo, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("CreateUser", new object[] {
                        adminPass,
                        newUser,
                        newPass,
                        userInfo}, callback, asyncState);
        }
        
        public void EndCreateUser(System.IAsyncResult asyncResult, ref bool CreateUserResult, ref bool CreateUserResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            CreateUserResult = ((bool)(results[0]));
            CreateUserResultSpecified = ((bool)(results[1]));
        }
        
        public void CreateUserAsync(string adminPass, string newUser, string newPass, UserInfo userInfo, object userState) {
            if ((this.CreateUserOperationCompleted == null)) {
                this.CreateUserOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCreateUserOperationCompleted);
            }
            this.InvokeAsync("CreateUser", new object[] {
                        adminPass,
                        newUser,
                        newPass,
                        userInfo}, this.CreateUserOperationCompleted, userState);
        }
        
        public void CreateUserAsync(string adminPass, string newUser, string newPass, UserInfo userInfo) {
            this.CreateUserAsync(adminPass, newUser, newPass, userInfo, null);
        }
        
        private void OnCreateUserOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_CreateUserCompleted(this, new CreateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUserInfo", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public UserInfo GetUserInfo([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string RequestedUser) {
            object[] results = this.Invoke("GetUserInfo", new object[] {
                        strUser,
                        strPass,
                        RequestedUser});
            return ((UserInfo)(results[0]));
        }
        
        public System.IAsyncResult BeginGetUserInfo(string strUser, string strPass, string RequestedUser, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetUserInfo", new object[] {
                        strUser,
                        strPass,
                        RequestedUser}, callback, asyncState);
        }
        
        public UserInfo EndGetUserInfo(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((UserInfo)(results[0]));
        }
        
        public void GetUserInfoAsync(string strUser, string strPass, string RequestedUser, object userState) {
            if ((this.GetUserInfoOperationCompleted == null)) {
                this.GetUserInfoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetUserInfoOperationCompleted);
            }
            this.InvokeAsync("GetUserInfo", new object[] {
                        strUser,
                        strPass,
                        RequestedUser}, this.GetUserInfoOperationCompleted, userState);
        }
        
        public void GetUserInfoAsync(string strUser, string strPass, string RequestedUser) {
            this.GetUserInfoAsync(strUser, strPass, RequestedUser, null);
        }
        
        private void OnGetUserInfoOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetUserInfoCompleted(this, new GetUserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/SetUserInfo", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void SetUserInfo([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string adminPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string User, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] UserInfo userInfo, ref bool SetUserInfoResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool SetUserInfoResultSpecified) {
            object[] results = this.Invoke("SetUserInfo", new object[] {
                        adminPass,
                        User,
                        userInfo});
            SetUserInfoResult = ((bool)(results[0]));
            SetUserInfoResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginSetUserInfo(string adminPass, string User, UserInfo userInfo, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SetUserInfo", new object[] {
                        adminPass,
                        User,
                        userInfo}, callback, asyncState);
        }
        
        public void EndSetUserInfo(System.IAsyncResult asyncResult, ref bool SetUserInfoResult, ref bool SetUserInfoResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            SetUserInfoResult = ((bool)(results[0]));
            SetUserInfoResultSpecified = ((bool)(results[1]));
        }
        
        public void SetUserInfoAsync(string adminPass, string User, UserInfo userInfo, object userState) {
            if ((this.SetUserInfoOperationCompleted == null)) {
                this.SetUserInfoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSetUserInfoOperationCompleted);
            }
            this.InvokeAsync("SetUserInfo", new object[] {
                        adminPass,
                        User,
                        userInfo}, this.SetUserInfoOperationCompleted, userState);
        }
        
        public void SetUserInfoAsync(string adminPass, string User, UserInfo userInfo) {
            this.SetUserInfoAsync(adminPass, User, userInfo, null);
        }
        
        private void OnSetUserInfoOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_SetUserInfoCompleted(this, new SetUserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/ResetUserPass", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void ResetUserPass([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string RequestedUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string newPass, ref bool ResetUserPassResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool ResetUserPassResultSpecified) {
            object[] results = this.Invoke("ResetUserPass", new object[] {
                        strUser,
                        strPass,
                        RequestedUser,
                        newPass});
            ResetUserPassResult = ((bool)(results[0]));
            ResetUserPassResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginResetUserPass(string strUser, string strPass, string RequestedUser, string newPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("ResetUserPass", new object[] {
                        strUser,
                        strPass,
                        RequestedUser,
                        newPass}, callback, asyncState);
        }
        
        public void EndResetUserPass(System.IAsyncResult asyncResult, ref bool ResetUserPassResult, ref bool ResetUserPassResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            ResetUserPassResult = ((bool)(results[0]));
            ResetUserPassResultSpecified = ((bool)(results[1]));
        }
        
        public void ResetUserPassAsync(string strUser, string strPass, string RequestedUser, string newPass, object userState) {
            if ((this.ResetUserPassOperationCompleted == null)) {
                this.ResetUserPassOperationCompleted = new System.Threading.SendOrPostCallback(this.OnResetUserPassOperationCompleted);
            }
            this.InvokeAsync("ResetUserPass", new object[] {
                        strUser,
                        strPass,
                        RequestedUser,
                        newPass}, this.ResetUserPassOperationCompleted, userState);
        }
        
        public void ResetUserPassAsync(string strUser, string strPass, string RequestedUser, string newPass) {
            this.ResetUserPassAsync(strUser, strPass, RequestedUser, newPass, null);
        }
        
        private void OnResetUserPassOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_ResetUserPassCompleted(this, new ResetUserPassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetMDBFiles", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public MDBFile[] GetMDBFiles([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass) {
            object[] results = this.Invoke("GetMDBFiles", new object[] {
                        strUser,
                        strPass});
            return ((MDBFile[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetMDBFiles(string strUser, string strPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetMDBFiles", new object[] {
                        strUser,
                        strPass}, callback, asyncState);
        }
        
        public MDBFile[] EndGetMDBFiles(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((MDBFile[])(results[0]));
        }
        
        public void GetMDBFilesAsync(string strUser, string strPass, object userState) {
            if ((this.GetMDBFilesOperationCompleted == null)) {
                this.GetMDBFilesOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetMDBFilesOperationCompleted);
            }
            this.InvokeAsync("GetMDBFiles", new object[] {
                        strUser,
                        strPass}, this.GetMDBFilesOperationCompleted, userState);
        }
        
        public void GetMDBFilesAsync(string strUser, string strPass) {
            this.GetMDBFilesAsync(strUser, strPass, null);
        }
        
        private void OnGetMDBFilesOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetMDBFilesCompleted(this, new GetMDBFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/AddPermission", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void AddPermission([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string adminPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string User, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] Permission perm, ref bool AddPermissionResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool AddPermissionResultSpecified) {
            object[] results = this.Invoke("AddPermission", new object[] {
                        adminPass,
                        User,
                        perm});
            AddPermissionResult = ((bool)(results[0]));
            AddPermissionResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginAddPermission(string adminPass, string User, Permission perm, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("AddPermission", new object[] {
                        adminPass,
                        User,
                        perm}, callback, asyncState);
        }
        
        public void EndAddPermission(System.IAsyncResult asyncResult, ref bool AddPermissionResult, ref bool AddPermissionResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            AddPermissionResult = ((bool)(results[0]));
            AddPermissionResultSpecified = ((bool)(results[1]));
        }
        
        public void AddPermissionAsync(string adminPass, string User, Permission perm, object userState) {
            if ((this.AddPermissionOperationCompleted == null)) {
                this.AddPermissionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAddPermissionOperationCompleted);
            }
            this.InvokeAsync("AddPermission", new object[] {
                        adminPass,
                        User,
                        perm}, this.AddPermissionOperationCompleted, userState);
        }
        
        public void AddPermissionAsync(string adminPass, string User, Permission perm) {
            this.AddPermissionAsync(adminPass, User, perm, null);
        }
        
        private void OnAddPermissionOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_AddPermissionCompleted(this, new AddPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/RemPermission", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void RemPermission([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string adminPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string User, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] Permission perm, ref bool RemPermissionResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool RemPermissionResultSpecified) {
            object[] results = this.Invoke("RemPermission", new object[] {
                        adminPass,
                        User,
                        perm});
            RemPermissionResult = ((bool)(results[0]));
            RemPermissionResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginRemPermission(string adminPass, string User, Permission perm, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("RemPermission", new object[] {
                        adminPass,
                        User,
                        perm}, callback, asyncState);
        }
        
        public void EndRemPermission(System.IAsyncResult asyncResult, ref bool RemPermissionResult, ref bool RemPermissionResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            RemPermissionResult = ((bool)(results[0]));
            RemPermissionResultSpecified = ((bool)(results[1]));
        }
        
        public void RemPermissionAsync(string adminPass, string User, Permission perm, object userState) {
            if ((this.RemPermissionOperationCompleted == null)) {
                this.RemPermissionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnRemPermissionOperationCompleted);
            }
            this.InvokeAsync("RemPermission", new object[] {
                        adminPass,
                        User,
                        perm}, this.RemPermissionOperationCompleted, userState);
        }
        
        public void RemPermissionAsync(string adminPass, string User, Permission perm) {
            this.RemPermissionAsync(adminPass, User, perm, null);
        }
        
        private void OnRemPermissionOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_RemPermissionCompleted(this, new RemPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetPermissions", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")]
        public Permission[] GetPermissions([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string RequestedUser) {
            object[] results = this.Invoke("GetPermissions", new object[] {
                        strUser,
                        strPass,
                        RequestedUser});
            return ((Permission[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetPermissions(string strUser, string strPass, string RequestedUser, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetPermissions", new object[] {
                        strUser,
                        strPass,
                        RequestedUser}, callback, asyncState);
        }
        
        public Permission[] EndGetPermissions(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((Permission[])(results[0]));
        }
        
        public void GetPermissionsAsync(string strUser, string strPass, string RequestedUser, object userState) {
            if ((this.GetPermissionsOperationCompleted == null)) {
                this.GetPermissionsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetPermissionsOperationCompleted);
            }
            this.InvokeAsync("GetPermissions", new object[] {
                        strUser,
                        strPass,
                        RequestedUser}, this.GetPermissionsOperationCompleted, userState);
        }
        
        public void GetPermissionsAsync(string strUser, string strPass, string RequestedUser) {
            this.GetPermissionsAsync(strUser, strPass, RequestedUser, null);
        }
        
        private void OnGetPermissionsOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetPermissionsCompleted(this, new GetPermissionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetGoogleLangIds", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public string[] GetGoogleLangIds() {
            object[] results = this.Invoke("GetGoogleLangIds", new object[0]);
            return ((string[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetGoogleLangIds(System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetGoogleLangIds", new object[0], callback, asyncState);
        }
        
        public string[] EndGetGoogleLangIds(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string[])(results[0]));
        }
        
        public void GetGoogleLangIdsAsync(object userState) {
            if ((this.GetGoogleLangIdsOperationCompleted == null)) {
                this.GetGoogleLangIdsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetGoogleLangIdsOperationCompleted);
            }
            this.InvokeAsync("GetGoogleLangIds", new object[0], this.GetGoogleLangIdsOperationCompleted, userState);
        }
        
        public void GetGoogleLangIdsAsync() {
            this.GetGoogleLangIdsAsync(null);
        }
        
        private void OnGetGoogleLangIdsOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetGoogleLangIdsCompleted(this, new GetGoogleLangIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetBingLangIds", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public string[] GetBingLangIds() {
            object[] results = this.Invoke("GetBingLangIds", new object[0]);
            return ((string[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetBingLangIds(System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetBingLangIds", new object[0], callback, asyncState);
        }
        
        public string[] EndGetBingLangIds(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string[])(results[0]));
        }
        
        public void GetBingLangIdsAsync(object userState) {
            if ((this.GetBingLangIdsOperationCompleted == null)) {
                this.GetBingLangIdsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetBingLangIdsOperationCompleted);
            }
            this.InvokeAsync("GetBingLangIds", new object[0], this.GetBingLangIdsOperationCompleted, userState);
        }
        
        public void GetBingLangIdsAsync() {
            this.GetBingLangIdsAsync(null);
        }
        
        private void OnGetBingLangIdsOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetBingLangIdsCompleted(this, new GetBingLangIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetLangNames", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public string[] GetLangNames() {
            object[] results = this.Invoke("GetLangNames", new object[0]);
            return ((string[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetLangNames(System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetLangNames", new object[0], callback, asyncState);
        }
        
        public string[] EndGetLangNames(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string[])(results[0]));
        }
        
        public void GetLangNamesAsync(object userState) {
            if ((this.GetLangNamesOperationCompleted == null)) {
                this.GetLangNamesOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetLangNamesOperationCompleted);
            }
            this.InvokeAsync("GetLangNames", new object[0], this.GetLangNamesOperationCompleted, userState);
        }
        
        public void GetLangNamesAsync() {
            this.GetLangNamesAsync(null);
        }
        
        private void OnGetLangNamesOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetLangNamesCompleted(this, new GetLangNamesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetAllColumns", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        public string[] GetAllColumns([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbTable) {
            object[] results = this.Invoke("GetAllColumns", new object[] {
                        dbName,
                        dbTable});
            return ((string[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetAllColumns(string dbName, string dbTable, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetAllColumns", new object[] {
                        dbName,
                        dbTable}, callback, asyncState);
        }
        
        public string[] EndGetAllColumns(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string[])(results[0]));
        }
        
        public void GetAllColumnsAsync(string dbName, string dbTable, object userState) {
            if ((this.GetAllColumnsOperationCompleted == null)) {
                this.GetAllColumnsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetAllColumnsOperationCompleted);
            }
            this.InvokeAsync("GetAllColumns", new object[] {
                        dbName,
                        dbTable}, this.GetAllColumnsOperationCompleted, userState);
        }
        
        public void GetAllColumnsAsync(string dbName, string dbTable) {
            this.GetAllColumnsAsync(dbName, dbTable, null);
        }
        
        private void OnGetAllColumnsOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetAllColumnsCompleted(this, new GetAllColumnsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUserPref", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public UserPref GetUserPref([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass) {
            object[] results = this.Invoke("GetUserPref", new object[] {
                        strUser,
                        strPass});
            return ((UserPref)(results[0]));
        }
        
        public System.IAsyncResult BeginGetUserPref(string strUser, string strPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetUserPref", new object[] {
                        strUser,
                        strPass}, callback, asyncState);
        }
        
        public UserPref EndGetUserPref(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((UserPref)(results[0]));
        }
        
        public void GetUserPrefAsync(string strUser, string strPass, object userState) {
            if ((this.GetUserPrefOperationCompleted == null)) {
                this.GetUserPrefOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetUserPrefOperationCompleted);
            }
            this.InvokeAsync("GetUserPref", new object[] {
                        strUser,
                        strPass}, this.GetUserPrefOperationCompleted, userState);
        }
        
        public void GetUserPrefAsync(string strUser, string strPass) {
            this.GetUserPrefAsync(strUser, strPass, null);
        }
        
        private void OnGetUserPrefOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetUserPrefCompleted(this, new GetUserPrefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/SetUserPref", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void SetUserPref([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] UserPref NewUserPref) {
            object[] results = this.Invoke("SetUserPref", new object[] {
                        strUser,
                        strPass,
                        NewUserPref});
        }
        
        public System.IAsyncResult BeginSetUserPref(string strUser, string strPass, UserPref NewUserPref, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SetUserPref", new object[] {
                        strUser,
                        strPass,
                        NewUserPref}, callback, asyncState);
        }
        
        public void EndSetUserPref(System.IAsyncResult asyncResult) {
            this.EndInvoke(asyncResult);
        }
        
        public void SetUserPrefAsync(string strUser, string strPass, UserPref NewUserPref, object userState) {
            if ((this.SetUserPrefOperationCompleted == null)) {
                this.SetUserPrefOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSetUserPrefOperationCompleted);
            }
            this.InvokeAsync("SetUserPref", new object[] {
                        strUser,
                        strPass,
                        NewUserPref}, this.SetUserPrefOperationCompleted, userState);
        }
        
        public void SetUserPrefAsync(string strUser, string strPass, UserPref NewUserPref) {
            this.SetUserPrefAsync(strUser, strPass, NewUserPref, null);
        }
        
        private void OnSetUserPrefOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_SetUserPrefCompleted(this, new System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetLastQuerysId", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public LastQueryId GetLastQuerysId([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass) {
            object[] results = this.Invoke("GetLastQuerysId", new object[] {
                        strUser,
                        strPass});
            return ((LastQueryId)(results[0]));
        }
        
        public System.IAsyncResult BeginGetLastQuerysId(string strUser, string strPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetLastQuerysId", new object[] {
                        strUser,
                        strPass}, callback, asyncState);
        }
        
        public LastQueryId EndGetLastQuerysId(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((LastQueryId)(results[0]));
        }
        
        public void GetLastQuerysIdAsync(string strUser, string strPass, object userState) {
            if ((this.GetLastQuerysIdOperationCompleted == null)) {
                this.GetLastQuerysIdOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetLastQuerysIdOperationCompleted);
            }
            this.InvokeAsync("GetLastQuerysId", new object[] {
                        strUser,
                        strPass}, this.GetLastQuerysIdOperationCompleted, userState);
        }
        
        public void GetLastQuerysIdAsync(string strUser, string strPass) {
            this.GetLastQuerysIdAsync(strUser, strPass, null);
        }
        
        private void OnGetLastQuerysIdOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetLastQuerysIdCompleted(this, new GetLastQuerysIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/SetLastQuerysId", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void SetLastQuerysId([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] LastQueryId LastQuery, ref bool SetLastQuerysIdResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool SetLastQuerysIdResultSpecified) {
            object[] results = this.Invoke("SetLastQuerysId", new object[] {
                        strUser,
                        strPass,
                        LastQuery});
            SetLastQuerysIdResult = ((bool)(results[0]));
            SetLastQuerysIdResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginSetLastQuerysId(string strUser, string strPass, LastQueryId LastQuery, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SetLastQuerysId", new object[] {
                        strUser,
                        strPass,
                        LastQuery}, callback, asyncState);
        }
        
        public void EndSetLastQuerysId(System.IAsyncResult asyncResult, ref bool SetLastQuerysIdResult, ref bool SetLastQuerysIdResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            SetLastQuerysIdResult = ((bool)(results[0]));
            SetLastQuerysIdResultSpecified = ((bool)(results[1]));
        }
        
        public void SetLastQuerysIdAsync(string strUser, string strPass, LastQueryId LastQuery, object userState) {
            if ((this.SetLastQuerysIdOperationCompleted == null)) {
                this.SetLastQuerysIdOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSetLastQuerysIdOperationCompleted);
            }
            this.InvokeAsync("SetLastQuerysId", new object[] {
                        strUser,
                        strPass,
                        LastQuery}, this.SetLastQuerysIdOperationCompleted, userState);
        }
        
        public void SetLastQuerysIdAsync(string strUser, string strPass, LastQueryId LastQuery) {
            this.SetLastQuerysIdAsync(strUser, strPass, LastQuery, null);
        }
        
        private void OnSetLastQuerysIdOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_SetLastQuerysIdCompleted(this, new SetLastQuerysIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/SkipQueryId", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void SkipQueryId([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, ref bool SkipQueryIdResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool SkipQueryIdResultSpecified) {
            object[] results = this.Invoke("SkipQueryId", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol});
            SkipQueryIdResult = ((bool)(results[0]));
            SkipQueryIdResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginSkipQueryId(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SkipQueryId", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol}, callback, asyncState);
        }
        
        public void EndSkipQueryId(System.IAsyncResult asyncResult, ref bool SkipQueryIdResult, ref bool SkipQueryIdResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            SkipQueryIdResult = ((bool)(results[0]));
            SkipQueryIdResultSpecified = ((bool)(results[1]));
        }
        
        public void SkipQueryIdAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, object userState) {
            if ((this.SkipQueryIdOperationCompleted == null)) {
                this.SkipQueryIdOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSkipQueryIdOperationCompleted);
            }
            this.InvokeAsync("SkipQueryId", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol}, this.SkipQueryIdOperationCompleted, userState);
        }
        
        public void SkipQueryIdAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol) {
            this.SkipQueryIdAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, null);
        }
        
        private void OnSkipQueryIdOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_SkipQueryIdCompleted(this, new SkipQueryIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/ResetSkippedStrings", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void ResetSkippedStrings([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, ref bool ResetSkippedStringsResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool ResetSkippedStringsResultSpecified) {
            object[] results = this.Invoke("ResetSkippedStrings", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol});
            ResetSkippedStringsResult = ((bool)(results[0]));
            ResetSkippedStringsResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginResetSkippedStrings(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("ResetSkippedStrings", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol}, callback, asyncState);
        }
        
        public void EndResetSkippedStrings(System.IAsyncResult asyncResult, ref bool ResetSkippedStringsResult, ref bool ResetSkippedStringsResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            ResetSkippedStringsResult = ((bool)(results[0]));
            ResetSkippedStringsResultSpecified = ((bool)(results[1]));
        }
        
        public void ResetSkippedStringsAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, object userState) {
            if ((this.ResetSkippedStringsOperationCompleted == null)) {
                this.ResetSkippedStringsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnResetSkippedStringsOperationCompleted);
            }
            this.InvokeAsync("ResetSkippedStrings", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol}, this.ResetSkippedStringsOperationCompleted, userState);
        }
        
        public void ResetSkippedStringsAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol) {
            this.ResetSkippedStringsAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, null);
        }
        
        private void OnResetSkippedStringsOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_ResetSkippedStringsCompleted(this, new ResetSkippedStringsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetSkippedStringsNb", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void GetSkippedStringsNb([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, ref int GetSkippedStringsNbResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool GetSkippedStringsNbResultSpecified) {
            object[] results = this.Invoke("GetSkippedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol});
            GetSkippedStringsNbResult = ((int)(results[0]));
            GetSkippedStringsNbResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginGetSkippedStringsNb(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetSkippedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol}, callback, asyncState);
        }
        
        public void EndGetSkippedStringsNb(System.IAsyncResult asyncResult, ref int GetSkippedStringsNbResult, ref bool GetSkippedStringsNbResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            GetSkippedStringsNbResult = ((int)(results[0]));
            GetSkippedStringsNbResultSpecified = ((bool)(results[1]));
        }
        
        public void GetSkippedStringsNbAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, object userState) {
            if ((this.GetSkippedStringsNbOperationCompleted == null)) {
                this.GetSkippedStringsNbOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetSkippedStringsNbOperationCompleted);
            }
            this.InvokeAsync("GetSkippedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol}, this.GetSkippedStringsNbOperationCompleted, userState);
        }
        
        public void GetSkippedStringsNbAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol) {
            this.GetSkippedStringsNbAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, null);
        }
        
        private void OnGetSkippedStringsNbOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetSkippedStringsNbCompleted(this, new GetSkippedStringsNbCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUntranslatedStringsNb", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void GetUntranslatedStringsNb([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] QueryData qd, ref int GetUntranslatedStringsNbResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool GetUntranslatedStringsNbResultSpecified) {
            object[] results = this.Invoke("GetUntranslatedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        qd});
            GetUntranslatedStringsNbResult = ((int)(results[0]));
            GetUntranslatedStringsNbResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginGetUntranslatedStringsNb(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, QueryData qd, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetUntranslatedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        qd}, callback, asyncState);
        }
        
        public void EndGetUntranslatedStringsNb(System.IAsyncResult asyncResult, ref int GetUntranslatedStringsNbResult, ref bool GetUntranslatedStringsNbResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            GetUntranslatedStringsNbResult = ((int)(results[0]));
            GetUntranslatedStringsNbResultSpecified = ((bool)(results[1]));
        }
        
        public void GetUntranslatedStringsNbAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, QueryData qd, object userState) {
            if ((this.GetUntranslatedStringsNbOperationCompleted == null)) {
                this.GetUntranslatedStringsNbOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetUntranslatedStringsNbOperationCompleted);
            }
            this.InvokeAsync("GetUntranslatedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        qd}, this.GetUntranslatedStringsNbOperationCompleted, userState);
        }
        
        public void GetUntranslatedStringsNbAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, QueryData qd) {
            this.GetUntranslatedStringsNbAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, qd, null);
        }
        
        private void OnGetUntranslatedStringsNbOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetUntranslatedStringsNbCompleted(this, new GetUntranslatedStringsNbCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetStringToTranslate", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public TriString GetStringToTranslate([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string AltDbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] QueryData qd) {
            object[] results = this.Invoke("GetStringToTranslate", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        AltDbFromCol,
                        qd});
            return ((TriString)(results[0]));
        }
        
        public System.IAsyncResult BeginGetStringToTranslate(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string AltDbFromCol, QueryData qd, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetStringToTranslate", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        AltDbFromCol,
                        qd}, callback, asyncState);
        }
        
        public TriString EndGetStringToTranslate(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((TriString)(results[0]));
        }
        
        public void GetStringToTranslateAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string AltDbFromCol, QueryData qd, object userState) {
            if ((this.GetStringToTranslateOperationCompleted == null)) {
                this.GetStringToTranslateOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetStringToTranslateOperationCompleted);
            }
            this.InvokeAsync("GetStringToTranslate", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        AltDbFromCol,
                        qd}, this.GetStringToTranslateOperationCompleted, userState);
        }
        
        public void GetStringToTranslateAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string AltDbFromCol, QueryData qd) {
            this.GetStringToTranslateAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, AltDbFromCol, qd, null);
        }
        
        private void OnGetStringToTranslateOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetStringToTranslateCompleted(this, new GetStringToTranslateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/FindString", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public FindResults FindString([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string FromSubstring, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] QueryData qd, int ToGet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] [System.Xml.Serialization.XmlIgnoreAttribute()] bool ToGetSpecified, int ToSkip, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] [System.Xml.Serialization.XmlIgnoreAttribute()] bool ToSkipSpecified) {
            object[] results = this.Invoke("FindString", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        FromSubstring,
                        qd,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified});
            return ((FindResults)(results[0]));
        }
        
        public System.IAsyncResult BeginFindString(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string FromSubstring, QueryData qd, int ToGet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToGetSpecified, int ToSkip, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToSkipSpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("FindString", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        FromSubstring,
                        qd,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified}, callback, asyncState);
        }
        
        public FindResults EndFindString(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((FindResults)(results[0]));
        }
        
        public void FindStringAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string FromSubstring, QueryData qd, int ToGet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToGetSpecified, int ToSkip, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToSkipSpecified, object userState) {
            if ((this.FindStringOperationCompleted == null)) {
                this.FindStringOperationCompleted = new System.Threading.SendOrPostCallback(this.OnFindStringOperationCompleted);
            }
            this.InvokeAsync("FindString", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        FromSubstring,
                        qd,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified}, this.FindStringOperationCompleted, userState);
        }
        
        public void FindStringAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string FromSubstring, QueryData qd, int ToGet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToGetSpecified, int ToSkip, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToSkipSpecified) {
            this.FindStringAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, FromSubstring, qd, ToGet, ToGetSpecified, ToSkip, ToSkipSpecified, null);
        }
        
        private void OnFindStringOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_FindStringCompleted(this, new FindStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UpdateMDB", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public Suggestions UpdateMDB([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] Permission perm, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string Table, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string SourceCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DestCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string SourceValue, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DestValue) {
            object[] results = this.Invoke("UpdateMDB", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        SourceValue,
                        DestValue});
            return ((Suggestions)(results[0]));
        }
        
        public System.IAsyncResult BeginUpdateMDB(string strUser, string strPass, Permission perm, string Table, string SourceCol, string DestCol, string SourceValue, string DestValue, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("UpdateMDB", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        SourceValue,
                        DestValue}, callback, asyncState);
        }
        
        public Suggestions EndUpdateMDB(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((Suggestions)(results[0]));
        }
        
        public void UpdateMDBAsync(string strUser, string strPass, Permission perm, string Table, string SourceCol, string DestCol, string SourceValue, string DestValue, object userState) {
            if ((this.UpdateMDBOperationCompleted == null)) {
                this.UpdateMDBOperationCompleted = new System.Threading.SendOrPostCallback(this.OnUpdateMDBOperationCompleted);
            }
            this.InvokeAsync("UpdateMDB", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        SourceValue,
                        DestValue}, this.UpdateMDBOperationCompleted, userState);
        }
        
        public void UpdateMDBAsync(string strUser, string strPass, Permission perm, string Table, string SourceCol, string DestCol, string SourceValue, string DestValue) {
            this.UpdateMDBAsync(strUser, strPass, perm, Table, SourceCol, DestCol, SourceValue, DestValue, null);
        }
        
        private void OnUpdateMDBOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_UpdateMDBCompleted(this, new UpdateMDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UpdateMDB2", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void UpdateMDB2([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] Permission perm, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string Table, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string SourceCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DestCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] Suggestions suggs, ref int UpdateMDB2Result, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool UpdateMDB2ResultSpecified) {
            object[] results = this.Invoke("UpdateMDB2", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        suggs});
            UpdateMDB2Result = ((int)(results[0]));
            UpdateMDB2ResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginUpdateMDB2(string strUser, string strPass, Permission perm, string Table, string SourceCol, string DestCol, Suggestions suggs, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("UpdateMDB2", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        suggs}, callback, asyncState);
        }
        
        public void EndUpdateMDB2(System.IAsyncResult asyncResult, ref int UpdateMDB2Result, ref bool UpdateMDB2ResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            UpdateMDB2Result = ((int)(results[0]));
            UpdateMDB2ResultSpecified = ((bool)(results[1]));
        }
        
        public void UpdateMDB2Async(string strUser, string strPass, Permission perm, string Table, string SourceCol, string DestCol, Suggestions suggs, object userState) {
            if ((this.UpdateMDB2OperationCompleted == null)) {
                this.UpdateMDB2OperationCompleted = new System.Threading.SendOrPostCallback(this.OnUpdateMDB2OperationCompleted);
            }
            this.InvokeAsync("UpdateMDB2", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        suggs}, this.UpdateMDB2OperationCompleted, userState);
        }
        
        public void UpdateMDB2Async(string strUser, string strPass, Permission perm, string Table, string SourceCol, string DestCol, Suggestions suggs) {
            this.UpdateMDB2Async(strUser, strPass, perm, Table, SourceCol, DestCol, suggs, null);
        }
        
        private void OnUpdateMDB2OperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_UpdateMDB2Completed(this, new UpdateMDB2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UploadTranslation", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void UploadTranslation([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] [System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")] string[] arStr, int nCount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] [System.Xml.Serialization.XmlIgnoreAttribute()] bool nCountSpecified, ref int UploadTranslationResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool UploadTranslationResultSpecified) {
            object[] results = this.Invoke("UploadTranslation", new object[] {
                        strUser,
                        strPass,
                        arStr,
                        nCount,
                        nCountSpecified});
            UploadTranslationResult = ((int)(results[0]));
            UploadTranslationResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginUploadTranslation(string strUser, string strPass, string[] arStr, int nCount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool nCountSpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("UploadTranslation", new object[] {
                        strUser,
                        strPass,
                        arStr,
                        nCount,
                        nCountSpecified}, callback, asyncState);
        }
        
        public void EndUploadTranslation(System.IAsyncResult asyncResult, ref int UploadTranslationResult, ref bool UploadTranslationResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            UploadTranslationResult = ((int)(results[0]));
            UploadTranslationResultSpecified = ((bool)(results[1]));
        }
        
        public void UploadTranslationAsync(string strUser, string strPass, string[] arStr, int nCount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool nCountSpecified, object userState) {
            if ((this.UploadTranslationOperationCompleted == null)) {
                this.UploadTranslationOperationCompleted = new System.Threading.SendOrPostCallback(this.OnUploadTranslationOperationCompleted);
            }
            this.InvokeAsync("UploadTranslation", new object[] {
                        strUser,
                        strPass,
                        arStr,
                        nCount,
                        nCountSpecified}, this.UploadTranslationOperationCompleted, userState);
        }
        
        public void UploadTranslationAsync(string strUser, string strPass, string[] arStr, int nCount, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool nCountSpecified) {
            this.UploadTranslationAsync(strUser, strPass, arStr, nCount, nCountSpecified, null);
        }
        
        private void OnUploadTranslationOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_UploadTranslationCompleted(this, new UploadTranslationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/CloseMDBS", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void CloseMDBS(ref bool CloseMDBSResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool CloseMDBSResultSpecified) {
            object[] results = this.Invoke("CloseMDBS", new object[0]);
            CloseMDBSResult = ((bool)(results[0]));
            CloseMDBSResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginCloseMDBS(System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("CloseMDBS", new object[0], callback, asyncState);
        }
        
        public void EndCloseMDBS(System.IAsyncResult asyncResult, ref bool CloseMDBSResult, ref bool CloseMDBSResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            CloseMDBSResult = ((bool)(results[0]));
            CloseMDBSResultSpecified = ((bool)(results[1]));
        }
        
        public void CloseMDBSAsync(object userState) {
            if ((this.CloseMDBSOperationCompleted == null)) {
                this.CloseMDBSOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCloseMDBSOperationCompleted);
            }
            this.InvokeAsync("CloseMDBS", new object[0], this.CloseMDBSOperationCompleted, userState);
        }
        
        public void CloseMDBSAsync() {
            this.CloseMDBSAsync(null);
        }
        
        private void OnCloseMDBSOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_CloseMDBSCompleted(this, new CloseMDBSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/SendUserDetailsEmail", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void SendUserDetailsEmail([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string adminPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string User, ref bool SendUserDetailsEmailResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool SendUserDetailsEmailResultSpecified) {
            object[] results = this.Invoke("SendUserDetailsEmail", new object[] {
                        adminPass,
                        User});
            SendUserDetailsEmailResult = ((bool)(results[0]));
            SendUserDetailsEmailResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginSendUserDetailsEmail(string adminPass, string User, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SendUserDetailsEmail", new object[] {
                        adminPass,
                        User}, callback, asyncState);
        }
        
        public void EndSendUserDetailsEmail(System.IAsyncResult asyncResult, ref bool SendUserDetailsEmailResult, ref bool SendUserDetailsEmailResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            SendUserDetailsEmailResult = ((bool)(results[0]));
            SendUserDetailsEmailResultSpecified = ((bool)(results[1]));
        }
        
        public void SendUserDetailsEmailAsync(string adminPass, string User, object userState) {
            if ((this.SendUserDetailsEmailOperationCompleted == null)) {
                this.SendUserDetailsEmailOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendUserDetailsEmailOperationCompleted);
            }
            this.InvokeAsync("SendUserDetailsEmail", new object[] {
                        adminPass,
                        User}, this.SendUserDetailsEmailOperationCompleted, userState);
        }
        
        public void SendUserDetailsEmailAsync(string adminPass, string User) {
            this.SendUserDetailsEmailAsync(adminPass, User, null);
        }
        
        private void OnSendUserDetailsEmailOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_SendUserDetailsEmailCompleted(this, new SendUserDetailsEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/SendTranslationRequestsEmail", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string SendTranslationRequestsEmail([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string adminPass) {
            object[] results = this.Invoke("SendTranslationRequestsEmail", new object[] {
                        adminPass});
            return ((string)(results[0]));
        }
        
        public System.IAsyncResult BeginSendTranslationRequestsEmail(string adminPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SendTranslationRequestsEmail", new object[] {
                        adminPass}, callback, asyncState);
        }
        
        public string EndSendTranslationRequestsEmail(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        public void SendTranslationRequestsEmailAsync(string adminPass, object userState) {
            if ((this.SendTranslationRequestsEmailOperationCompleted == null)) {
                this.SendTranslationRequestsEmailOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendTranslationRequestsEmailOperationCompleted);
            }
            this.InvokeAsync("SendTranslationRequestsEmail", new object[] {
                        adminPass}, this.SendTranslationRequestsEmailOperationCompleted, userState);
        }
        
        public void SendTranslationRequestsEmailAsync(string adminPass) {
            this.SendTranslationRequestsEmailAsync(adminPass, null);
        }
        
        private void OnSendTranslationRequestsEmailOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_SendTranslationRequestsEmailCompleted(this, new SendTranslationRequestsEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DebugTest", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string DebugTest([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strTest1, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strTest2) {
            object[] results = this.Invoke("DebugTest", new object[] {
                        strTest1,
                        strTest2});
            return ((string)(results[0]));
        }
        
        public System.IAsyncResult BeginDebugTest(string strTest1, string strTest2, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DebugTest", new object[] {
                        strTest1,
                        strTest2}, callback, asyncState);
        }
        
        public string EndDebugTest(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        public void DebugTestAsync(string strTest1, string strTest2, object userState) {
            if ((this.DebugTestOperationCompleted == null)) {
                this.DebugTestOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDebugTestOperationCompleted);
            }
            this.InvokeAsync("DebugTest", new object[] {
                        strTest1,
                        strTest2}, this.DebugTestOperationCompleted, userState);
        }
        
        public void DebugTestAsync(string strTest1, string strTest2) {
            this.DebugTestAsync(strTest1, strTest2, null);
        }
        
        private void OnDebugTestOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_DebugTestCompleted(this, new DebugTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        new public void CancelAsync(object userState) {
            base.CancelAsync(userState);
        }
    }
}

#pragma warning restore 1591
