/*
 * Exposes remote SOAP operations to callers as ordinary methods, each of which packs its arguments
 * into an object array, sends it through the base protocol class and casts the returned slots back
 * to typed values. Every operation has three call styles: a blocking call built on Invoke, a
 * Begin/End pair built on BeginInvoke and EndInvoke, and an event-based Async overload whose
 * callback delegate is created on first use and raises a matching Completed event. The wrapped,
 * literal binding turns each argument into a child element of one request element, so the order
 * and names of the arguments decide the request that is sent. Operations that report a value-type
 * result come back as two slots: index 0 holds the value and index 1 holds a flag saying whether
 * the response carried it. Optional value-type inputs work the same way, with an ignored companion
 * flag that decides whether the value is written at all.
 */
namespace PriteZo {
    public partial class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// The attribute binds this method to its SOAP action and request and response namespaces.
        /// With the wrapped parameter style, renaming or reordering the parameters changes the
        /// request's element names and order, so the method signature must stay in step with the
        /// service contract. The return element may be nil, so callers must handle a null
        /// Suggestions.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UpdateMDB", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public Suggestions UpdateMDB([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] PriteZo.Permission perm, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string Table, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string SourceCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DestCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string SourceValue, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DestValue, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] PriteZo.QueryData qd) {
            // Invoke blocks the calling thread until the response arrives. A SOAP fault or
            // transport failure surfaces here as an exception, not as a null result. The array
            // order must match the parameter order above, because the serializer matches the
            // values to the declared parameters by position.
            object[] results = this.Invoke("UpdateMDB", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        SourceValue,
                        DestValue,
                        qd});
            // Slot 0 of the response array holds the return element. A nil element comes through
            // as null, and the cast passes that null on to the caller.
            return ((Suggestions)(results[0]));
        }
        
        /// <summary>
        /// Starts the same request without blocking. The callback runs when the call finishes. Each
        /// returned IAsyncResult must be passed to EndUpdateMDB exactly once to collect the answer
        /// or the error.
        /// </summary>
        public System.IAsyncResult BeginUpdateMDB(string strUser, string strPass, PriteZo.Permission perm, string Table, string SourceCol, string DestCol, string SourceValue, string DestValue, PriteZo.QueryData qd, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("UpdateMDB", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        SourceValue,
                        DestValue,
                        qd}, callback, asyncState);
        }
        
        public Suggestions EndUpdateMDB(System.IAsyncResult asyncResult) {
            // EndInvoke waits if the call is still running and rethrows any failure from it, so
            // errors from the Begin path surface here, not in BeginUpdateMDB.
            object[] results = this.EndInvoke(asyncResult);
            return ((Suggestions)(results[0]));
        }
        
        /// <summary>
        /// The event-based variant returns at once and reports through the UpdateMDBCompleted event
        /// instead of a return value, so the caller must subscribe before the call completes to see
        /// the result.
        /// </summary>
        public void UpdateMDBAsync(string strUser, string strPass, PriteZo.Permission perm, string Table, string SourceCol, string DestCol, string SourceValue, string DestValue, PriteZo.QueryData qd, object userState) {
            // The completion delegate is built the first time any async call is made and reused
            // for every later call, so the instance keeps one delegate for this operation.
            if ((this.UpdateMDBOperationCompleted == null)) {
                this.UpdateMDBOperationCompleted = new System.Threading.SendOrPostCallback(this.OnUpdateMDBOperationCompleted);
            }
            // InvokeAsync hands userState back in the completed event's arguments. That lets a
            // caller tell apart several calls that are in flight at once.
            this.InvokeAsync("UpdateMDB", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        SourceValue,
                        DestValue,
                        qd}, this.UpdateMDBOperationCompleted, userState);
        }
        
        /// <summary>
        /// Passes a null user state, so completions from this overload can't be told apart by
        /// state.
        /// </summary>
        public void UpdateMDBAsync(string strUser, string strPass, PriteZo.Permission perm, string Table, string SourceCol, string DestCol, string SourceValue, string DestValue, PriteZo.QueryData qd) {
            this.UpdateMDBAsync(strUser, strPass, perm, Table, SourceCol, DestCol, SourceValue, DestValue, qd, null);
        }
        
        /// <summary>
        /// Receives the base class's untyped completion data. If no handler is attached, the result
        /// and any error are dropped without notice.
        /// </summary>
        private void OnUpdateMDBOperationCompleted(object arg) {
            if ((this.UpdateMDBCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Copies the raw results array, the error, the cancel flag and the user state into
                // the operation-specific event arguments, which the subscriber then reads.
                this.UpdateMDBCompleted(this, new UpdateMDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// EmptySlotsOnlySpecified is never written as an element of its own. It only decides
        /// whether EmptySlotsOnly is sent: with the flag false, the element is left out even when
        /// EmptySlotsOnly is true. The two ref parameters are outputs only. Their incoming values
        /// are not put in the request array and are overwritten after the call.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UpdateMDB2", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void UpdateMDB2([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] PriteZo.Permission perm, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string Table, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string SourceCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DestCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] Suggestions suggs, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] PriteZo.QueryData qd, bool EmptySlotsOnly, [System.Xml.Serialization.XmlIgnoreAttribute()] bool EmptySlotsOnlySpecified, ref int UpdateMDB2Result, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool UpdateMDB2ResultSpecified) {
            // The Specified flag goes into the array next to its value so the serializer can check
            // it while writing the request. Leaving it out would shift every later position.
            object[] results = this.Invoke("UpdateMDB2", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        suggs,
                        qd,
                        EmptySlotsOnly,
                        EmptySlotsOnlySpecified});
            // The response yields two slots. Slot 0 is the integer result and slot 1 says whether
            // the element was present. When slot 1 is false, slot 0 holds the int default rather
            // than an answer from the service.
            UpdateMDB2Result = ((int)(results[0]));
            UpdateMDB2ResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// Takes the same ten request values as UpdateMDB2 but none of its outputs. The integer
        /// result and its flag are collected later through EndUpdateMDB2.
        /// </summary>
        public System.IAsyncResult BeginUpdateMDB2(string strUser, string strPass, PriteZo.Permission perm, string Table, string SourceCol, string DestCol, Suggestions suggs, PriteZo.QueryData qd, bool EmptySlotsOnly, bool EmptySlotsOnlySpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("UpdateMDB2", new object[] {
                        strUser,
                        strPass,
                        perm,
                        Table,
                        SourceCol,
                        DestCol,
                        suggs,
                        qd,
                        EmptySlotsOnly,
                        EmptySlotsOnlySpecified}, callback, asyncState);
        }
        
        /// <summary>
        /// Fills both ref arguments from the finished call. Check the Specified flag before
        /// trusting the integer, just as with the blocking form.
        /// </summary>
        public void EndUpdateMDB2(System.IAsyncResult asyncResult, ref int UpdateMDB2Result, ref bool UpdateMDB2ResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            UpdateMDB2Result = ((int)(results[0]));
            UpdateMDB2ResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// Event-based form of UpdateMDB2. The integer result and its presence flag reach the
        /// subscriber through the UpdateMDB2Completed event arguments, not through ref parameters.
        /// </summary>
        public void UpdateMDB2Async(string strUser, string strPass, PriteZo.Permission perm, string Table, string SourceCol, string DestCol, Suggestions suggs, PriteZo.QueryData qd, bool EmptySlotsOnly, bool EmptySlotsOnlySpecified, object userState) {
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
                        suggs,
                        qd,
                        EmptySlotsOnly,
                        EmptySlotsOnlySpecified}, this.UpdateMDB2OperationCompleted, userState);
        }
        
        /// <summary>
        /// Convenience overload that forwards with a null user state.
        /// </summary>
        public void UpdateMDB2Async(string strUser, string strPass, PriteZo.Permission perm, string Table, string SourceCol, string DestCol, Suggestions suggs, PriteZo.QueryData qd, bool EmptySlotsOnly, bool EmptySlotsOnlySpecified) {
            this.UpdateMDB2Async(strUser, strPass, perm, Table, SourceCol, DestCol, suggs, qd, EmptySlotsOnly, EmptySlotsOnlySpecified, null);
        }
        
        /// <summary>
        /// Raises UpdateMDB2Completed only when a handler is attached. Otherwise the outcome,
        /// including a failure, is discarded.
        /// </summary>
        private void OnUpdateMDB2OperationCompleted(object arg) {
            if ((this.UpdateMDB2Completed != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.UpdateMDB2Completed(this, new UpdateMDB2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The string array is written as an array element whose items belong to the arrays
        /// serialization namespace named in the attribute. nCount is an optional value sent
        /// separately from arStr and is not compared with the array's length here. With
        /// nCountSpecified false, no count element is sent at all. The integer result comes back
        /// through ref parameters like the other value-type results.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UploadTranslation", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void UploadTranslation([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] [System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")] string[] arStr, int nCount, [System.Xml.Serialization.XmlIgnoreAttribute()] bool nCountSpecified, ref int UploadTranslationResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool UploadTranslationResultSpecified) {
            // Five slots go into the request array. The nCountSpecified flag is included so the
            // serializer can decide whether to write nCount.
            object[] results = this.Invoke("UploadTranslation", new object[] {
                        strUser,
                        strPass,
                        arStr,
                        nCount,
                        nCountSpecified});
            // Same two-slot pattern: slot 0 is the integer result and slot 1 says whether the
            // response actually contained it.
            UploadTranslationResult = ((int)(results[0]));
            UploadTranslationResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// Non-blocking form of UploadTranslation. The array object is passed by reference into the
        /// request array and is not copied here, so changing it before the request is written may
        /// affect what is sent.
        /// </summary>
        public System.IAsyncResult BeginUploadTranslation(string strUser, string strPass, string[] arStr, int nCount, bool nCountSpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("UploadTranslation", new object[] {
                        strUser,
                        strPass,
                        arStr,
                        nCount,
                        nCountSpecified}, callback, asyncState);
        }
        
        /// <summary>
        /// Collects the integer result and its presence flag. Any error from the call is rethrown
        /// from here.
        /// </summary>
        public void EndUploadTranslation(System.IAsyncResult asyncResult, ref int UploadTranslationResult, ref bool UploadTranslationResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            UploadTranslationResult = ((int)(results[0]));
            UploadTranslationResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// The completion delegate is reused across calls, and the user state is echoed back in
        /// UploadTranslationCompleted.
        /// </summary>
        public void UploadTranslationAsync(string strUser, string strPass, string[] arStr, int nCount, bool nCountSpecified, object userState) {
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
        
        /// <summary>
        /// Forwards with a null user state.
        /// </summary>
        public void UploadTranslationAsync(string strUser, string strPass, string[] arStr, int nCount, bool nCountSpecified) {
            this.UploadTranslationAsync(strUser, strPass, arStr, nCount, nCountSpecified, null);
        }
        
        /// <summary>
        /// Turns the untyped completion data into UploadTranslationCompletedEventArgs for
        /// subscribers, and does nothing when there are none.
        /// </summary>
        private void OnUploadTranslationOperationCompleted(object arg) {
            if ((this.UploadTranslationCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.UploadTranslationCompleted(this, new UploadTranslationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Takes no request data. It sends an empty argument array and reads a boolean result with
        /// its presence flag.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/CloseMDBS", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void CloseMDBS(ref bool CloseMDBSResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool CloseMDBSResultSpecified) {
            // The empty array gives a request element with no children. The operation carries no
            // credentials in its arguments.
            object[] results = this.Invoke("CloseMDBS", new object[0]);
            // A false CloseMDBSResult can mean either an answer of false or a missing element.
            // Only CloseMDBSResultSpecified tells the two apart.
            CloseMDBSResult = ((bool)(results[0]));
            CloseMDBSResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// Begin form with no request arguments, only the callback and the caller's state object.
        /// </summary>
        public System.IAsyncResult BeginCloseMDBS(System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("CloseMDBS", new object[0], callback, asyncState);
        }
        
        /// <summary>
        /// Overwrites both ref flags from slots 0 and 1 of the finished call.
        /// </summary>
        public void EndCloseMDBS(System.IAsyncResult asyncResult, ref bool CloseMDBSResult, ref bool CloseMDBSResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            CloseMDBSResult = ((bool)(results[0]));
            CloseMDBSResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// The first call creates the shared completion delegate. Later calls reuse it.
        /// </summary>
        public void CloseMDBSAsync(object userState) {
            if ((this.CloseMDBSOperationCompleted == null)) {
                this.CloseMDBSOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCloseMDBSOperationCompleted);
            }
            this.InvokeAsync("CloseMDBS", new object[0], this.CloseMDBSOperationCompleted, userState);
        }
        
        /// <summary>
        /// Forwards with a null user state.
        /// </summary>
        public void CloseMDBSAsync() {
            this.CloseMDBSAsync(null);
        }
        
        /// <summary>
        /// Raises CloseMDBSCompleted with the raw results when a handler is attached.
        /// </summary>
        private void OnCloseMDBSOperationCompleted(object arg) {
            if ((this.CloseMDBSCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CloseMDBSCompleted(this, new CloseMDBSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Sends a second credential pair named for an administrator, plus the name of the user the
        /// operation concerns. The boolean outcome returns through ref parameters with a presence
        /// flag.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/SendUserDetailsEmail", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void SendUserDetailsEmail([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string User, ref bool SendUserDetailsEmailResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool SendUserDetailsEmailResultSpecified) {
            // Three string slots in the order admUser, admPass, User. Any of them may be null, and
            // null is sent as a nil element because of IsNullable.
            object[] results = this.Invoke("SendUserDetailsEmail", new object[] {
                        admUser,
                        admPass,
                        User});
            // Slot 0 is the boolean outcome. Slot 1 says whether it was present, so a false result
            // with a false flag means no answer was given.
            SendUserDetailsEmailResult = ((bool)(results[0]));
            SendUserDetailsEmailResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// Non-blocking form that sends the same three strings.
        /// </summary>
        public System.IAsyncResult BeginSendUserDetailsEmail(string admUser, string admPass, string User, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SendUserDetailsEmail", new object[] {
                        admUser,
                        admPass,
                        User}, callback, asyncState);
        }
        
        /// <summary>
        /// Rethrows any failure and otherwise writes the outcome and its presence flag into the ref
        /// arguments.
        /// </summary>
        public void EndSendUserDetailsEmail(System.IAsyncResult asyncResult, ref bool SendUserDetailsEmailResult, ref bool SendUserDetailsEmailResultSpecified) {
            object[] results = this.EndInvoke(asyncResult);
            SendUserDetailsEmailResult = ((bool)(results[0]));
            SendUserDetailsEmailResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// The event-based form delivers the boolean outcome through SendUserDetailsEmailCompleted,
        /// and the completion delegate is created once per instance.
        /// </summary>
        public void SendUserDetailsEmailAsync(string admUser, string admPass, string User, object userState) {
            if ((this.SendUserDetailsEmailOperationCompleted == null)) {
                this.SendUserDetailsEmailOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendUserDetailsEmailOperationCompleted);
            }
            this.InvokeAsync("SendUserDetailsEmail", new object[] {
                        admUser,
                        admPass,
                        User}, this.SendUserDetailsEmailOperationCompleted, userState);
        }
        
        /// <summary>
        /// Forwards with a null user state.
        /// </summary>
        public void SendUserDetailsEmailAsync(string admUser, string admPass, string User) {
            this.SendUserDetailsEmailAsync(admUser, admPass, User, null);
        }
        
        /// <summary>
        /// Does nothing when no handler is attached, so a failed call on this path can go unseen.
        /// </summary>
        private void OnSendUserDetailsEmailOperationCompleted(object arg) {
            if ((this.SendUserDetailsEmailCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SendUserDetailsEmailCompleted(this, new SendUserDetailsEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Takes only the administrator credential pair and returns a string that may be null,
        /// since the return element is nullable.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/SendTranslationRequestsEmail", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string SendTranslationRequestsEmail([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass) {
            // Two slots, user then password. The order matters for the wrapped request element.
            object[] results = this.Invoke("SendTranslationRequestsEmail", new object[] {
                        admUser,
                        admPass});
            // Slot 0 is the string result. A nil element is returned as null.
            return ((string)(results[0]));
        }
        
        /// <summary>
        /// Non-blocking form of SendTranslationRequestsEmail.
        /// </summary>
        public System.IAsyncResult BeginSendTranslationRequestsEmail(string admUser, string admPass, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("SendTranslationRequestsEmail", new object[] {
                        admUser,
                        admPass}, callback, asyncState);
        }
        
        /// <summary>
        /// Returns the string from slot 0 once the call is done and rethrows any error from the
        /// call.
        /// </summary>
        public string EndSendTranslationRequestsEmail(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        /// <summary>
        /// The result arrives in SendTranslationRequestsEmailCompleted. The delegate is built once
        /// and reused.
        /// </summary>
        public void SendTranslationRequestsEmailAsync(string admUser, string admPass, object userState) {
            if ((this.SendTranslationRequestsEmailOperationCompleted == null)) {
                this.SendTranslationRequestsEmailOperationCompleted = new System.Threading.SendOrPostCallback(this.OnSendTranslationRequestsEmailOperationCompleted);
            }
            this.InvokeAsync("SendTranslationRequestsEmail", new object[] {
                        admUser,
                        admPass}, this.SendTranslationRequestsEmailOperationCompleted, userState);
        }
        
        /// <summary>
        /// Forwards with a null user state.
        /// </summary>
        public void SendTranslationRequestsEmailAsync(string admUser, string admPass) {
            this.SendTranslationRequestsEmailAsync(admUser, admPass, null);
        }
        
        /// <summary>
        /// Wraps the untyped completion data into SendTranslationRequestsEmailCompletedEventArgs
        /// for subscribers.
        /// </summary>
        private void OnSendTranslationRequestsEmailOperationCompleted(object arg) {
            if ((this.SendTranslationRequestsEmailCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.SendTranslationRequestsEmailCompleted(this, new SendTranslationRequestsEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Sends two free-form strings and returns one string. It has the same nullable handling as
        /// the other string operations and no credential arguments.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DebugTest", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string DebugTest([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strTest1, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strTest2) {
            // Two slots, in the declared order strTest1 then strTest2.
            object[] results = this.Invoke("DebugTest", new object[] {
                        strTest1,
                        strTest2});
            return ((string)(results[0]));
        }
        
        /// <summary>
        /// Non-blocking form of DebugTest.
        /// </summary>
        public System.IAsyncResult BeginDebugTest(string strTest1, string strTest2, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DebugTest", new object[] {
                        strTest1,
                        strTest2}, callback, asyncState);
        }
        
        /// <summary>
        /// Reads the string result from slot 0, or rethrows the call's error.
        /// </summary>
        public string EndDebugTest(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        /// <summary>
        /// The event-based form reports through DebugTestCompleted. The shared delegate is created
        /// on first use.
        /// </summary>
        public void DebugTestAsync(string strTest1, string strTest2, object userState) {
            if ((this.DebugTestOperationCompleted == null)) {
                this.DebugTestOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDebugTestOperationCompleted);
            }
            this.InvokeAsync("DebugTest", new object[] {
                        strTest1,
                        strTest2}, this.DebugTestOperationCompleted, userState);
        }
        
        /// <summary>
        /// Forwards with a null user state.
        /// </summary>
        public void DebugTestAsync(string strTest1, string strTest2) {
            this.DebugTestAsync(strTest1, strTest2, null);
        }
        
        /// <summary>
        /// Converts the completion data for DebugTestCompleted subscribers and ignores the call
        /// when there are none.
        /// </summary>
        private void OnDebugTestOperationCompleted(object arg) {
            if ((this.DebugTestCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DebugTestCompleted(this, new DebugTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Sends database, table and two column names together with an array of FindResult records.
        /// The records' items belong to the data-contract namespace given in the attribute.
        /// bFindSugg is only written when bFindSuggSpecified is true. The reply is a nullable
        /// Suggestions object, as with UpdateMDB.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/ChangeRecord", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public Suggestions ChangeRecord([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbname, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbtable, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbcol1, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string dbcol2, [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] [System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")] PriteZo.FindResult[] records, bool bFindSugg, [System.Xml.Serialization.XmlIgnoreAttribute()] bool bFindSuggSpecified) {
            // Nine slots, with the optional flag kept right after its value so the positions match
            // the parameter list.
            object[] results = this.Invoke("ChangeRecord", new object[] {
                        strUser,
                        strPass,
                        dbname,
                        dbtable,
                        dbcol1,
                        dbcol2,
                        records,
                        bFindSugg,
                        bFindSuggSpecified});
            // Slot 0 is cast to Suggestions. A nil response element gives null.
            return ((Suggestions)(results[0]));
        }
        
        /// <summary>
        /// Non-blocking form of ChangeRecord taking the same nine values.
        /// </summary>
        public System.IAsyncResult BeginChangeRecord(string strUser, string strPass, string dbname, string dbtable, string dbcol1, string dbcol2, PriteZo.FindResult[] records, bool bFindSugg, bool bFindSuggSpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("ChangeRecord", new object[] {
                        strUser,
                        strPass,
                        dbname,
                        dbtable,
                        dbcol1,
                        dbcol2,
                        records,
                        bFindSugg,
                        bFindSuggSpecified}, callback, asyncState);
        }
        
        /// <summary>
        /// Finishes the call and returns the Suggestions from slot 0.
        /// </summary>
        public Suggestions EndChangeRecord(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((Suggestions)(results[0]));
        }
        
        /// <summary>
        /// The event-based form hands the raw results to ChangeRecordCompleted. The delegate is
        /// reused across calls.
        /// </summary>
        public void ChangeRecordAsync(string strUser, string strPass, string dbname, string dbtable, string dbcol1, string dbcol2, PriteZo.FindResult[] records, bool bFindSugg, bool bFindSuggSpecified, object userState) {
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
                        records,
                        bFindSugg,
                        bFindSuggSpecified}, this.ChangeRecordOperationCompleted, userState);
        }
        
        /// <summary>
        /// Forwards with a null user state.
        /// </summary>
        public void ChangeRecordAsync(string strUser, string strPass, string dbname, string dbtable, string dbcol1, string dbcol2, PriteZo.FindResult[] records, bool bFindSugg, bool bFindSuggSpecified) {
            this.ChangeRecordAsync(strUser, strPass, dbname, dbtable, dbcol1, dbcol2, records, bFindSugg, bFindSuggSpecified, null);
        }
        
        /// <summary>
        /// Raises ChangeRecordCompleted only if a handler is attached.
        /// </summary>
        private void OnChangeRecordOperationCompleted(object arg) {
            if ((this.ChangeRecordCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ChangeRecordCompleted(this, new ChangeRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Three optional value-type inputs each come with their own Specified flag, and each flag
        /// decides independently whether its value is sent. For example, toGet = 50 with
        /// toGetSpecified false sends no toGet element, while toSkip = 0 with toSkipSpecified true
        /// sends an explicit zero. The return is a nullable RecentTRQ.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetTranslationReq", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public RecentTRQ GetTranslationReq([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string RequestedUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string Filter, bool bDistinct, [System.Xml.Serialization.XmlIgnoreAttribute()] bool bDistinctSpecified, int toGet, [System.Xml.Serialization.XmlIgnoreAttribute()] bool toGetSpecified, int toSkip, [System.Xml.Serialization.XmlIgnoreAttribute()] bool toSkipSpecified) {
            // Ten slots alternate each optional value with its flag, after the four strings,
            // keeping the declared order.
            object[] results = this.Invoke("GetTranslationReq", new object[] {
                        strUser,
                        strPass,
                        RequestedUser,
                        Filter,
                        bDistinct,
                        bDistinctSpecified,
                        toGet,
                        toGetSpecified,
                        toSkip,
                        toSkipSpecified});
            // Slot 0 holds the RecentTRQ reply, which is null when the response element is nil.
            return ((RecentTRQ)(results[0]));
        }
        
        /// <summary>
        /// Non-blocking form of GetTranslationReq. The optional-value flags apply exactly as in the
        /// blocking call.
        /// </summary>
        public System.IAsyncResult BeginGetTranslationReq(string strUser, string strPass, string RequestedUser, string Filter, bool bDistinct, bool bDistinctSpecified, int toGet, bool toGetSpecified, int toSkip, bool toSkipSpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("GetTranslationReq", new object[] {
                        strUser,
                        strPass,
                        RequestedUser,
                        Filter,
                        bDistinct,
                        bDistinctSpecified,
                        toGet,
                        toGetSpecified,
                        toSkip,
                        toSkipSpecified}, callback, asyncState);
        }
        
        /// <summary>
        /// Waits for the call if needed, rethrows any error and returns the RecentTRQ from slot 0.
        /// </summary>
        public RecentTRQ EndGetTranslationReq(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((RecentTRQ)(results[0]));
        }
    }
}
