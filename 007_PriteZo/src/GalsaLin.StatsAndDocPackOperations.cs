/*
 * Client calls for the GalsaLin SOAP service's statistics, e-mail, translation, history-dump and
 * document-pack operations, added to the GalsaLin proxy class. Most operations come in four forms:
 * a blocking method that sends through Invoke and casts the returned object array, a Begin/End
 * pair for the IAsyncResult pattern, and an Async method. The Async method's completion goes
 * through a lazily created SendOrPostCallback into a private On...Completed handler, which raises
 * the matching Completed event. Each argument array must list values in the order the web method
 * declares them, and results are read back by position. The callback fields and events belong to
 * one operation and are shared by every call on the same client instance.
 */
namespace PriteZo
{
	public partial class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol
    {
        /// <remarks/>
        public void SendDocumentReportsEmailsAsync(string admUser, string admPass, object userState) {
            // The completion delegate is created on first use and then reused. Repeated calls on
            // one client therefore share a single SendOrPostCallback, which points at the private
            // handler that turns the framework's generic completion data into the typed event.
            if ((this.SendDocumentReportsEmailsOperationCompleted == null))
            {
                this.SendDocumentReportsEmailsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendDocumentReportsEmailsOperationCompleted);
            }
            // InvokeAsync returns at once and runs the SOAP call in the background. The callback
            // is posted back through the synchronization context captured when the call started,
            // so a UI caller gets the event on its own thread. userState travels unchanged into
            // the event args and is the key CancelAsync takes to cancel this call.
            this.InvokeAsync("SendDocumentReportsEmails", new object[] {
                        admUser,
                        admPass}, this.SendDocumentReportsEmailsOperationCompleted, userState);
        }
        
        /// <summary>
        /// Overload that passes a null user state. A handler then has no state object to tell this
        /// call apart from other pending calls of the same operation.
        /// </summary>
        public void SendDocumentReportsEmailsAsync(string admUser, string admPass) => 
            this.SendDocumentReportsEmailsAsync(admUser, admPass, null);
        
        /// <summary>
        /// Runs when the background call ends, whether it succeeded, failed or was cancelled. The
        /// framework hands over an InvokeCompletedEventArgs typed as object, so the cast below is
        /// needed.
        /// </summary>
        private void OnSendDocumentReportsEmailsOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // With no subscriber the outcome is dropped without notice. Failures on this path are
            // never thrown to the caller; they travel only in the event args.
            if ((this.SendDocumentReportsEmailsCompleted != null))
            {
                // Results, Error, Cancelled and UserState are forwarded as they are, so handlers
                // should look at Error and Cancelled before using the result.
                this.SendDocumentReportsEmailsCompleted(this, new SendDocumentReportsEmailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/NotifyUsersByEmail", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable = true)]
        public string NotifyUsersByEmail([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string admPass, [System.Xml.Serialization.XmlArrayAttribute(IsNullable = true)] [System.Xml.Serialization.XmlArrayItemAttribute(Namespace = "http://schemas.microsoft.com/2003/10/Serialization/Arrays")] string[] users, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string subject, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string message, bool isHtmlContent, [System.Xml.Serialization.XmlIgnoreAttribute()] bool isHtmlContentSpecified) {
            // Blocks until the server replies. The seven values follow the web method's parameter
            // order, and the Wrapped style writes them as child elements of one NotifyUsersByEmail
            // request element. isHtmlContentSpecified carries XmlIgnore, so it never becomes an
            // element itself; under XmlSerializer's Specified convention it decides whether
            // isHtmlContent is written at all. Passing true with false therefore omits the HTML
            // flag entirely. Each entry of users becomes a string item in the serialization-arrays
            // namespace, and a null array is sent as nil.
            object[] results = this.Invoke("NotifyUsersByEmail", new object[] {
                        admUser,
                        admPass,
                        users,
                        subject,
                        message,
                        isHtmlContent,
                        isHtmlContentSpecified});
            // Invoke returns the response values by position. Index 0 holds the string return,
            // which can be null because the return element is nullable.
            return ((string)(results[0]));
        }

        /// <remarks/>
        public System.IAsyncResult BeginNotifyUsersByEmail(string admUser, string admPass, string[] users, string subject, string message, bool isHtmlContent, bool isHtmlContentSpecified, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("NotifyUsersByEmail", new object[] {
                        admUser,
                        admPass,
                        users,
                        subject,
                        message,
                        isHtmlContent,
                        isHtmlContentSpecified}, callback, asyncState);

        /// <remarks/>
        public string EndNotifyUsersByEmail(System.IAsyncResult asyncResult)
        {
            // EndInvoke waits if the call is still running and rethrows any failure of the
            // background request. Errors from the Begin path therefore surface here, not in
            // BeginNotifyUsersByEmail.
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }

        /// <remarks/>
        public void NotifyUsersByEmailAsync(string admUser, string admPass, string[] users, string subject, string message, bool isHtmlContent, bool isHtmlContentSpecified, object userState) {
            // This is the same lazy delegate set-up as the other Async methods, so only one
            // OnNotifyUsersByEmailOperationCompleted delegate exists per client.
            if ((this.NotifyUsersByEmailOperationCompleted == null))
            {
                this.NotifyUsersByEmailOperationCompleted = new System.Threading.SendOrPostCallback(this.OnNotifyUsersByEmailOperationCompleted);
            }
            // The array matches the blocking call exactly, including isHtmlContentSpecified, so
            // both paths serialize the HTML flag the same way.
            this.InvokeAsync("NotifyUsersByEmail", new object[] {
                        admUser,
                        admPass,
                        users,
                        subject,
                        message,
                        isHtmlContent,
                        isHtmlContentSpecified}, this.NotifyUsersByEmailOperationCompleted, userState);
        }

        public void NotifyUsersByEmailAsync(string admUser, string admPass, string[] users, string subject, string message, bool isHtmlContent, bool isHtmlContentSpecified) => 
            this.NotifyUsersByEmailAsync(admUser, admPass, users, subject, message, isHtmlContent, isHtmlContentSpecified, null);

        /// <summary>
        /// Converts the generic completion data into NotifyUsersByEmailCompletedEventArgs so
        /// handlers can reach the returned string in typed form.
        /// </summary>
        private void OnNotifyUsersByEmailOperationCompleted(object arg) 
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // Without a handler, the server's reply string and any error are lost.
            if ((this.NotifyUsersByEmailCompleted != null))
            {
                this.NotifyUsersByEmailCompleted(this, new NotifyUsersByEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetStatsLeftoversForAs", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable = true)]
        public TrStats GetStatsLeftoversForAs([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string Language) {
            // The three strings go out in declared order. Each is marked nullable, so a null
            // Language is sent as a nil element rather than left out of the request.
            object[] results = this.Invoke("GetStatsLeftoversForAs", new object[] {
                        strUser,
                        strPass,
                        Language});
            // A nil return element comes back as null, so callers must allow for a null TrStats.
            return ((TrStats)(results[0]));
        }

        /// <remarks/>
        public System.IAsyncResult BeginGetStatsLeftoversForAs(string strUser, string strPass, string Language, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("GetStatsLeftoversForAs", new object[] {
                        strUser,
                        strPass,
                        Language}, callback, asyncState);

        /// <remarks/>
        public TrStats EndGetStatsLeftoversForAs(System.IAsyncResult asyncResult)
        {
            // asyncResult must be the object that BeginGetStatsLeftoversForAs returned on this
            // client, because it carries the response that EndInvoke unpacks.
            object[] results = this.EndInvoke(asyncResult);
            return ((TrStats)(results[0]));
        }

        /// <remarks/>
        public void GetStatsLeftoversForAsAsync(string strUser, string strPass, string Language, object userState) {
            if ((this.GetStatsLeftoversForAsOperationCompleted == null))
            {
                this.GetStatsLeftoversForAsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetStatsLeftoversForAsOperationCompleted);
            }
            // Completion reaches OnGetStatsLeftoversForAsOperationCompleted, which wraps the
            // TrStats reply in GetStatsLeftoversForAsCompletedEventArgs.
            this.InvokeAsync("GetStatsLeftoversForAs", new object[] {
                        strUser,
                        strPass,
                        Language}, this.GetStatsLeftoversForAsOperationCompleted, userState);
        }

        public void GetStatsLeftoversForAsAsync(string strUser, string strPass, string Language) => 
            this.GetStatsLeftoversForAsAsync(strUser, strPass, Language, null);

        private void OnGetStatsLeftoversForAsOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // No subscriber means the statistics reply is discarded.
            if ((this.GetStatsLeftoversForAsCompleted != null))
            {
                this.GetStatsLeftoversForAsCompleted(this, new GetStatsLeftoversForAsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetStatsForUser", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace = "http://schemas.datacontract.org/2004/07/PriteZo")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable = true)]
        public TrStatsUR[] GetStatsForUser([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string strReqUser) {
            // Values bind to parameters by position and are then written under the parameter
            // names. Swapping strReqUser with strUser in this array would put the requested user
            // into the credential element.
            object[] results = this.Invoke("GetStatsForUser", new object[] {
                        strUser,
                        strPass,
                        strReqUser});
            // Array items are read from the PriteZo data-contract namespace. A nil array yields
            // null, while an empty one yields a zero-length TrStatsUR array, so both cases need
            // handling.
            return ((TrStatsUR[])(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginGetStatsForUser(string strUser, string strPass, string strReqUser, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("GetStatsForUser", new object[] {
                        strUser,
                        strPass,
                        strReqUser}, callback, asyncState);
        
        /// <remarks/>
        public TrStatsUR[] EndGetStatsForUser(System.IAsyncResult asyncResult)
        {
            // EndInvoke rethrows any failure of the call started by BeginGetStatsForUser;
            // otherwise index 0 is the user statistics array.
            object[] results = this.EndInvoke(asyncResult);
            return ((TrStatsUR[])(results[0]));
        }
        
        /// <remarks/>
        public void GetStatsForUserAsync(string strUser, string strPass, string strReqUser, object userState) {
            if ((this.GetStatsForUserOperationCompleted == null))
            {
                this.GetStatsForUserOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetStatsForUserOperationCompleted);
            }
            // The request shape is identical to the blocking GetStatsForUser, so a server reply
            // deserializes the same way on both paths.
            this.InvokeAsync("GetStatsForUser", new object[] {
                        strUser,
                        strPass,
                        strReqUser}, this.GetStatsForUserOperationCompleted, userState);
        }
        
        public void GetStatsForUserAsync(string strUser, string strPass, string strReqUser) => 
            this.GetStatsForUserAsync(strUser, strPass, strReqUser, null);
        
        /// <summary>
        /// Turns the framework's completion data into GetStatsForUserCompletedEventArgs and raises
        /// GetStatsForUserCompleted.
        /// </summary>
        private void OnGetStatsForUserOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            if ((this.GetStatsForUserCompleted != null))
            {
                this.GetStatsForUserCompleted(this, new GetStatsForUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/HistoryDump", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable = true)]
        public string HistoryDump([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string HistoryDumpPass) {
            // The only operation in this group that sends a single value with no user name, so
            // HistoryDumpPass is the sole child of the wrapped request.
            object[] results = this.Invoke("HistoryDump", new object[] {
                        HistoryDumpPass});
            // The reply is a nullable string element, so null is a possible result.
            return ((string)(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginHistoryDump(string HistoryDumpPass, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("HistoryDump", new object[] {
                        HistoryDumpPass}, callback, asyncState);
        
        /// <remarks/>
        public string EndHistoryDump(System.IAsyncResult asyncResult)
        {
            // Any failure of the call started by BeginHistoryDump is rethrown here.
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        /// <remarks/>
        public void HistoryDumpAsync(string HistoryDumpPass, object userState) {
            if ((this.HistoryDumpOperationCompleted == null))
            {
                this.HistoryDumpOperationCompleted = new System.Threading.SendOrPostCallback(this.OnHistoryDumpOperationCompleted);
            }
            // Completion ends in HistoryDumpCompleted; with no handler attached, the returned
            // string is never seen.
            this.InvokeAsync("HistoryDump", new object[] {
                        HistoryDumpPass}, this.HistoryDumpOperationCompleted, userState);
        }
        
        public void HistoryDumpAsync(string HistoryDumpPass) => 
            this.HistoryDumpAsync(HistoryDumpPass, null);
        
        private void OnHistoryDumpOperationCompleted(object arg)
        {
            // The cast is needed because SendOrPostCallback passes its state as object.
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            if ((this.HistoryDumpCompleted != null))
            {
                this.HistoryDumpCompleted(this, new HistoryDumpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetTranslation", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable = true)]
        public string GetTranslation([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string strPass, [System.Xml.Serialization.XmlArrayAttribute(IsNullable = true)] [System.Xml.Serialization.XmlArrayItemAttribute(Namespace = "http://schemas.microsoft.com/2003/10/Serialization/Arrays")] string[] arStr, int nCount, [System.Xml.Serialization.XmlIgnoreAttribute()] bool nCountSpecified) {
            // nCount is written only when nCountSpecified is true. For example, arStr with 5 and
            // false sends no count element at all, so the value 5 never reaches the service. The
            // XmlIgnore flag itself is never put on the wire.
            object[] results = this.Invoke("GetTranslation", new object[] {
                        strUser,
                        strPass,
                        arStr,
                        nCount,
                        nCountSpecified});
            // Index 0 is the string reply, and it may be null.
            return ((string)(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginGetTranslation(string strUser, string strPass, string[] arStr, int nCount, bool nCountSpecified, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("GetTranslation", new object[] {
                        strUser,
                        strPass,
                        arStr,
                        nCount,
                        nCountSpecified}, callback, asyncState);
        
        /// <remarks/>
        public string EndGetTranslation(System.IAsyncResult asyncResult)
        {
            // The string reply is read by position once EndInvoke has confirmed the call
            // succeeded.
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        /// <remarks/>
        public void GetTranslationAsync(string strUser, string strPass, string[] arStr, int nCount, bool nCountSpecified, object userState) {
            if ((this.GetTranslationOperationCompleted == null))
            {
                this.GetTranslationOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetTranslationOperationCompleted);
            }
            // Same five values in the same order as the blocking call, so nCountSpecified still
            // decides whether nCount is written.
            this.InvokeAsync("GetTranslation", new object[] {
                        strUser,
                        strPass,
                        arStr,
                        nCount,
                        nCountSpecified}, this.GetTranslationOperationCompleted, userState);
        }
        
        public void GetTranslationAsync(string strUser, string strPass, string[] arStr, int nCount, bool nCountSpecified) => 
            this.GetTranslationAsync(strUser, strPass, arStr, nCount, nCountSpecified, null);
        
        /// <summary>
        /// Routes the result into GetTranslationCompletedEventArgs and then raises
        /// GetTranslationCompleted if anyone listens.
        /// </summary>
        private void OnGetTranslationOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            if ((this.GetTranslationCompleted != null))
            {
                this.GetTranslationCompleted(this, new GetTranslationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/CreateDocPack", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void CreateDocPack([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string admPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] DocPack docPack, ref int CreateDocPackResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool CreateDocPackResultSpecified) {
            // Only three values are sent. The two ref parameters are outputs only: their incoming
            // values are never read and are overwritten from the response.
            object[] results = this.Invoke("CreateDocPack", new object[] {
                        admUser,
                        admPass,
                        docPack});
            // The response array holds the two outputs. Index 0 is the int result and index 1 its
            // Specified flag, which tells whether the response held a result element. When the
            // flag is false, the int did not come from the server.
            CreateDocPackResult = ((int)(results[0]));
            CreateDocPackResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginCreateDocPack(string admUser, string admPass, DocPack docPack, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("CreateDocPack", new object[] {
                        admUser,
                        admPass,
                        docPack}, callback, asyncState);
        
        /// <remarks/>
        public void EndCreateDocPack(System.IAsyncResult asyncResult, ref int CreateDocPackResult, ref bool CreateDocPackResultSpecified)
        {
            // The ref outputs are assigned only after EndInvoke returns. If it throws, they keep
            // whatever the caller passed in.
            object[] results = this.EndInvoke(asyncResult);
            CreateDocPackResult = ((int)(results[0]));
            CreateDocPackResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void CreateDocPackAsync(string admUser, string admPass, DocPack docPack, object userState) {
            if ((this.CreateDocPackOperationCompleted == null))
            {
                this.CreateDocPackOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCreateDocPackOperationCompleted);
            }
            // The async form has no ref parameters. The int and its flag arrive instead through
            // CreateDocPackCompletedEventArgs, built from the same result array.
            this.InvokeAsync("CreateDocPack", new object[] {
                        admUser,
                        admPass,
                        docPack}, this.CreateDocPackOperationCompleted, userState);
        }
        
        public void CreateDocPackAsync(string admUser, string admPass, DocPack docPack) => 
            this.CreateDocPackAsync(admUser, admPass, docPack, null);
        
        private void OnCreateDocPackOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // Without a subscriber, the created pack's result value is lost.
            if ((this.CreateDocPackCompleted != null))
            {
                this.CreateDocPackCompleted(this, new CreateDocPackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DeleteDocPack", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void DeleteDocPack([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string admPass, int DocPackID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocPackIDSpecified, ref int DeleteDocPackResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool DeleteDocPackResultSpecified) {
            // DocPackID is sent only when DocPackIDSpecified is true. A call with 12 and false
            // carries no ID element, so the request names no pack.
            object[] results = this.Invoke("DeleteDocPack", new object[] {
                        admUser,
                        admPass,
                        DocPackID,
                        DocPackIDSpecified});
            // Although four values were sent, the response array holds only the two outputs, so
            // index 0 is the result int.
            DeleteDocPackResult = ((int)(results[0]));
            DeleteDocPackResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginDeleteDocPack(string admUser, string admPass, int DocPackID, bool DocPackIDSpecified, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("DeleteDocPack", new object[] {
                        admUser,
                        admPass,
                        DocPackID,
                        DocPackIDSpecified}, callback, asyncState);
        
        /// <remarks/>
        public void EndDeleteDocPack(System.IAsyncResult asyncResult, ref int DeleteDocPackResult, ref bool DeleteDocPackResultSpecified)
        {
            // The result pair is filled only if EndInvoke succeeds; if it throws, the caller's
            // variables are left untouched.
            object[] results = this.EndInvoke(asyncResult);
            DeleteDocPackResult = ((int)(results[0]));
            DeleteDocPackResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void DeleteDocPackAsync(string admUser, string admPass, int DocPackID, bool DocPackIDSpecified, object userState) {
            if ((this.DeleteDocPackOperationCompleted == null))
            {
                this.DeleteDocPackOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDeleteDocPackOperationCompleted);
            }
            // DocPackIDSpecified is the fourth value, in the same place as in the blocking call,
            // so it governs the ID element here too.
            this.InvokeAsync("DeleteDocPack", new object[] {
                        admUser,
                        admPass,
                        DocPackID,
                        DocPackIDSpecified}, this.DeleteDocPackOperationCompleted, userState);
        }
        
        public void DeleteDocPackAsync(string admUser, string admPass, int DocPackID, bool DocPackIDSpecified) => 
            this.DeleteDocPackAsync(admUser, admPass, DocPackID, DocPackIDSpecified, null);
        
        private void OnDeleteDocPackOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // DeleteDocPackCompletedEventArgs receives the raw result array, so the int and flag
            // are unpacked there rather than here.
            if ((this.DeleteDocPackCompleted != null))
            {
                this.DeleteDocPackCompleted(this, new DeleteDocPackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/EditDocPack", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void EditDocPack([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string admPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] DocPack docPack, ref int EditDocPackResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool EditDocPackResultSpecified) {
            // docPack is serialized as a single DocPack element. A null docPack is written as nil
            // because of IsNullable, not left out.
            object[] results = this.Invoke("EditDocPack", new object[] {
                        admUser,
                        admPass,
                        docPack});
            // The result is read like the other document-pack calls, but the two ref outputs
            // belong to the edit operation.
            EditDocPackResult = ((int)(results[0]));
            EditDocPackResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginEditDocPack(string admUser, string admPass, DocPack docPack, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("EditDocPack", new object[] {
                        admUser,
                        admPass,
                        docPack}, callback, asyncState);
        
        /// <remarks/>
        public void EndEditDocPack(System.IAsyncResult asyncResult, ref int EditDocPackResult, ref bool EditDocPackResultSpecified)
        {
            // Outputs are set only after EndInvoke, which rethrows any failure of the edit
            // request.
            object[] results = this.EndInvoke(asyncResult);
            EditDocPackResult = ((int)(results[0]));
            EditDocPackResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void EditDocPackAsync(string admUser, string admPass, DocPack docPack, object userState) {
            if ((this.EditDocPackOperationCompleted == null))
            {
                this.EditDocPackOperationCompleted = new System.Threading.SendOrPostCallback(this.OnEditDocPackOperationCompleted);
            }
            // The async path sends the same three values; its results arrive through
            // EditDocPackCompletedEventArgs instead of ref parameters.
            this.InvokeAsync("EditDocPack", new object[] {
                        admUser,
                        admPass,
                        docPack}, this.EditDocPackOperationCompleted, userState);
        }
        
        public void EditDocPackAsync(string admUser, string admPass, DocPack docPack) => 
            this.EditDocPackAsync(admUser, admPass, docPack, null);
        
        private void OnEditDocPackOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // No handler means the edit result is discarded.
            if ((this.EditDocPackCompleted != null))
            {
                this.EditDocPackCompleted(this, new EditDocPackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetAllDocPacks", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace = "http://schemas.datacontract.org/2004/07/PriteZo")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable = true)]
        public DocPack[] GetAllDocPacks([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string user, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string pass) {
            // The request elements are named user and pass, after these parameters, because the
            // wrapped style names child elements after the method's parameters.
            object[] results = this.Invoke("GetAllDocPacks", new object[] {
                        user,
                        pass});
            // A nil array gives null, so code that loops over the result must check for null
            // first.
            return ((DocPack[])(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginGetAllDocPacks(string user, string pass, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("GetAllDocPacks", new object[] {
                        user,
                        pass}, callback, asyncState);
        
        /// <remarks/>
        public DocPack[] EndGetAllDocPacks(System.IAsyncResult asyncResult)
        {
            // EndInvoke rethrows any failure; on success, index 0 holds the DocPack array or null.
            object[] results = this.EndInvoke(asyncResult);
            return ((DocPack[])(results[0]));
        }
        
        /// <remarks/>
        public void GetAllDocPacksAsync(string user, string pass, object userState) {
            if ((this.GetAllDocPacksOperationCompleted == null))
            {
                this.GetAllDocPacksOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetAllDocPacksOperationCompleted);
            }
            // Completion is routed to OnGetAllDocPacksOperationCompleted, which wraps the array in
            // GetAllDocPacksCompletedEventArgs.
            this.InvokeAsync("GetAllDocPacks", new object[] {
                        user,
                        pass}, this.GetAllDocPacksOperationCompleted, userState);
        }
        
        public void GetAllDocPacksAsync(string user, string pass) => 
            this.GetAllDocPacksAsync(user, pass, null);
        
        private void OnGetAllDocPacksOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            if ((this.GetAllDocPacksCompleted != null))
            {
                // The typed args are built from the same positional result array the blocking
                // method reads.
                this.GetAllDocPacksCompleted(this, new GetAllDocPacksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetAllDocInfos", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace = "http://schemas.datacontract.org/2004/07/PriteZo")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable = true)]
        public DocInfo[] GetAllDocInfos([System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string user, [System.Xml.Serialization.XmlElementAttribute(IsNullable = true)] string pass) {
            // The request has the same shape as GetAllDocPacks; only the action URI and the
            // element type of the returned array differ.
            object[] results = this.Invoke("GetAllDocInfos", new object[] {
                        user,
                        pass});
            // Items are DocInfo records from the PriteZo data-contract namespace. A nil reply is
            // null, and an empty one is a zero-length array.
            return ((DocInfo[])(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginGetAllDocInfos(string user, string pass, System.AsyncCallback callback, object asyncState) => 
            this.BeginInvoke("GetAllDocInfos", new object[] {
                        user,
                        pass}, callback, asyncState);
        
        /// <remarks/>
        public DocInfo[] EndGetAllDocInfos(System.IAsyncResult asyncResult)
        {
            // asyncResult must come from BeginGetAllDocInfos on this client.
            object[] results = this.EndInvoke(asyncResult);
            return ((DocInfo[])(results[0]));
        }
        
        /// <remarks/>
        public void GetAllDocInfosAsync(string user, string pass, object userState) {
            if ((this.GetAllDocInfosOperationCompleted == null))
            {
                this.GetAllDocInfosOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetAllDocInfosOperationCompleted);
            }
            // userState is handed back unchanged in GetAllDocInfosCompletedEventArgs and can be
            // passed to CancelAsync to cancel this call.
            this.InvokeAsync("GetAllDocInfos", new object[] {
                        user,
                        pass}, this.GetAllDocInfosOperationCompleted, userState);
        }
        
        public void GetAllDocInfosAsync(string user, string pass) => 
            this.GetAllDocInfosAsync(user, pass, null);
        
        private void OnGetAllDocInfosOperationCompleted(object arg)
        {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // As with every handler in this group, an event with no subscriber silently drops the
            // reply and any error.
            if ((this.GetAllDocInfosCompleted != null))
            {
                this.GetAllDocInfosCompleted(this, new GetAllDocInfosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
