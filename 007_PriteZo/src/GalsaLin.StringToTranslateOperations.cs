namespace PriteZo {
    using System;
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    public partial class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private void OnGetLastQuerysIdOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetLastQuerysIdCompleted(this, new GetLastQuerysIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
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
            System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_SetLastQuerysIdCompleted(this, new SetLastQuerysIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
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
            System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_SkipQueryIdCompleted(this, new SkipQueryIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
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
            System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_ResetSkippedStringsCompleted(this, new ResetSkippedStringsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetSkippedStringsNb", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void GetSkippedStringsNb([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string ProjName, ref int GetSkippedStringsNbResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool GetSkippedStringsNbResultSpecified) {
            object[] results = this.Invoke("GetSkippedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        ProjName});
            GetSkippedStringsNbResult = ((int)(results[0]));
            GetSkippedStringsNbResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginGetSkippedStringsNb(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string ProjName, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetSkippedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        ProjName}, callback, asyncState);
        }
        
        public void EndGetSkippedStringsNb(System.IAsyncResult asyncResult, ref int GetSkippedStringsNbResult, ref bool GetSkippedStringsNbResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            GetSkippedStringsNbResult = ((int)(results[0]));
            GetSkippedStringsNbResultSpecified = ((bool)(results[1]));
        }
        
        public void GetSkippedStringsNbAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string ProjName, object userState) {
            if ((this.GetSkippedStringsNbOperationCompleted == null)) {
                this.GetSkippedStringsNbOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetSkippedStringsNbOperationCompleted);
            }
            this.InvokeAsync("GetSkippedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        ProjName}, this.GetSkippedStringsNbOperationCompleted, userState);
        }
        
        public void GetSkippedStringsNbAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string ProjName) {
            this.GetSkippedStringsNbAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, ProjName, null);
        }
        
        private void OnGetSkippedStringsNbOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetSkippedStringsNbCompleted(this, new GetSkippedStringsNbCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUntranslatedStringsNb", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void GetUntranslatedStringsNb([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] QueryData qd, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string ProjName, ref int GetUntranslatedStringsNbResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool GetUntranslatedStringsNbResultSpecified) {
            object[] results = this.Invoke("GetUntranslatedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        qd,
                        ProjName});
            GetUntranslatedStringsNbResult = ((int)(results[0]));
            GetUntranslatedStringsNbResultSpecified = ((bool)(results[1]));
        }
        
        public System.IAsyncResult BeginGetUntranslatedStringsNb(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, QueryData qd, string ProjName, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetUntranslatedStringsNb", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        qd,
                        ProjName}, callback, asyncState);
        }
        
        public void EndGetUntranslatedStringsNb(System.IAsyncResult asyncResult, ref int GetUntranslatedStringsNbResult, ref bool GetUntranslatedStringsNbResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            GetUntranslatedStringsNbResult = ((int)(results[0]));
            GetUntranslatedStringsNbResultSpecified = ((bool)(results[1]));
        }
        
        public void GetUntranslatedStringsNbAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, QueryData qd, string ProjName, object userState) {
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
                        qd,
                        ProjName}, this.GetUntranslatedStringsNbOperationCompleted, userState);
        }
        
        public void GetUntranslatedStringsNbAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, QueryData qd, string ProjName) {
            this.GetUntranslatedStringsNbAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, qd, ProjName, null);
        }
        
        private void OnGetUntranslatedStringsNbOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetUntranslatedStringsNbCompleted(this, new GetUntranslatedStringsNbCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetStringToTranslate", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public TriString GetStringToTranslate([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string AltDbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] QueryData qd, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string ProjName) {
            object[] results = this.Invoke("GetStringToTranslate", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        AltDbFromCol,
                        qd,
                        ProjName});
            return ((TriString)(results[0]));
        }
        
        public System.IAsyncResult BeginGetStringToTranslate(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string AltDbFromCol, QueryData qd, string ProjName, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetStringToTranslate", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        AltDbFromCol,
                        qd,
                        ProjName}, callback, asyncState);
        }
        
        public TriString EndGetStringToTranslate(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((TriString)(results[0]));
        }
        
        public void GetStringToTranslateAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string AltDbFromCol, QueryData qd, string ProjName, object userState) {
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
                        qd,
                        ProjName}, this.GetStringToTranslateOperationCompleted, userState);
        }
        
        public void GetStringToTranslateAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string AltDbFromCol, QueryData qd, string ProjName) {
            this.GetStringToTranslateAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, AltDbFromCol, qd, ProjName, null);
        }
        
        private void OnGetStringToTranslateOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_GetStringToTranslateCompleted(this, new GetStringToTranslateCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/FindString", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public FindResults FindString([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbName, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbTable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string FromSubstring, int SearchType, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] [System.Xml.Serialization.XmlIgnoreAttribute()] bool SearchTypeSpecified, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] QueryData qd, int ToGet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] [System.Xml.Serialization.XmlIgnoreAttribute()] bool ToGetSpecified, int ToSkip, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] [System.Xml.Serialization.XmlIgnoreAttribute()] bool ToSkipSpecified, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool bIncludeNotTransl, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] [System.Xml.Serialization.XmlIgnoreAttribute()] bool bIncludeNotTranslSpecified) {
            object[] results = this.Invoke("FindString", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        FromSubstring,
                        SearchType,
                        SearchTypeSpecified,
                        qd,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified,
                        bIncludeNotTransl,
                        bIncludeNotTranslSpecified});
            return ((FindResults)(results[0]));
        }
        
        public System.IAsyncResult BeginFindString(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string FromSubstring, int SearchType, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool SearchTypeSpecified, QueryData qd, int ToGet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToGetSpecified, int ToSkip, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToSkipSpecified, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool bIncludeNotTransl, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool bIncludeNotTranslSpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("FindString", new object[] {
                        strUser,
                        strPass,
                        DbName,
                        DbTable,
                        DbFromCol,
                        DbToCol,
                        FromSubstring,
                        SearchType,
                        SearchTypeSpecified,
                        qd,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified,
                        bIncludeNotTransl,
                        bIncludeNotTranslSpecified}, callback, asyncState);
        }
        
        public FindResults EndFindString(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((FindResults)(results[0]));
        }
        
        public void FindStringAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string FromSubstring, int SearchType, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool SearchTypeSpecified, QueryData qd, int ToGet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToGetSpecified, int ToSkip, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToSkipSpecified, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool bIncludeNotTransl, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool bIncludeNotTranslSpecified, object userState) {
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
                        SearchType,
                        SearchTypeSpecified,
                        qd,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified,
                        bIncludeNotTransl,
                        bIncludeNotTranslSpecified}, this.FindStringOperationCompleted, userState);
        }
        
        public void FindStringAsync(string strUser, string strPass, string DbName, string DbTable, string DbFromCol, string DbToCol, string FromSubstring, int SearchType, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool SearchTypeSpecified, QueryData qd, int ToGet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToGetSpecified, int ToSkip, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool ToSkipSpecified, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool bIncludeNotTransl, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.U1)] bool bIncludeNotTranslSpecified) {
            this.FindStringAsync(strUser, strPass, DbName, DbTable, DbFromCol, DbToCol, FromSubstring, SearchType, SearchTypeSpecified, qd, ToGet, ToGetSpecified, ToSkip, ToSkipSpecified, bIncludeNotTransl, bIncludeNotTranslSpecified, null);
        }
        
        private void OnFindStringOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            this.raise_FindStringCompleted(this, new FindStringCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
        }
    }
}
