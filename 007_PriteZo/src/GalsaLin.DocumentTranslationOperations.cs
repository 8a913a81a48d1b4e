/*
 * Exposes remote document-string and translation-request operations as SOAP calls, each offered in
 * three styles that all go through the base protocol class: a blocking method over Invoke, a
 * Begin/End pair over BeginInvoke and EndInvoke, and an event-based Async method over InvokeAsync.
 * Every call sends two credential strings first and then the operation's own arguments in a fixed
 * positional array. The server's answer comes back as an object array whose slots are cast to the
 * return type or copied into ref parameters. The async path caches one completion delegate per
 * operation, and each shown completion handler wraps the raw results in an operation-specific
 * event args object before raising that operation's event.
 */
namespace PriteZo {
    /// <remarks/>
    public partial class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// The SOAP action and the request and response namespaces must match the service contract
        /// exactly. With Literal use and Wrapped style, the request is one element named after the
        /// operation, holding one child per serialized parameter. The response is one wrapper
        /// element whose children fill the results array.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetDocStringsToTraslate", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public DocString[] GetDocStringsToTraslate([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string user, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string pass, int DocID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocIDSpecified, int LangID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool LangIDSpecified) {
            // Invoke finds this method by the name passed in, serializes the array against its
            // parameter list, sends the request and blocks until the response is read. The array
            // must follow the declared parameter order. DocIDSpecified and LangIDSpecified are
            // XmlIgnore, so they are not sent as elements; the serializer pairs each with its
            // like-named int. Passing false omits DocID or LangID from the request rather than
            // sending 0.
            object[] results = this.Invoke("GetDocStringsToTraslate", new object[] {
                        user,
                        pass,
                        DocID,
                        DocIDSpecified,
                        LangID,
                        LangIDSpecified});
            // Slot zero holds the deserialized return element. Because the return array is
            // nullable, a nil response yields null rather than an empty array, so check before
            // iterating. A server fault is thrown as an exception from Invoke before this cast is
            // reached.
            return ((DocString[])(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginGetDocStringsToTraslate(string user, string pass, int DocID, bool DocIDSpecified, int LangID, bool LangIDSpecified, System.AsyncCallback callback, object asyncState) {
            // Starts the same request without blocking and returns the handle that
            // EndGetDocStringsToTraslate needs. The optional callback runs when the response
            // arrives, and asyncState travels back through the handle.
            return this.BeginInvoke("GetDocStringsToTraslate", new object[] {
                        user,
                        pass,
                        DocID,
                        DocIDSpecified,
                        LangID,
                        LangIDSpecified}, callback, asyncState);
        }
        
        /// <remarks/>
        public DocString[] EndGetDocStringsToTraslate(System.IAsyncResult asyncResult) {
            // EndInvoke waits for the started call if it has not finished yet and rethrows any
            // error from it here, so nothing is returned for a failed call.
            object[] results = this.EndInvoke(asyncResult);
            // Same slot-zero cast as the blocking form; a nil array in the response again gives
            // null.
            return ((DocString[])(results[0]));
        }
        
        /// <remarks/>
        public void GetDocStringsToTraslateAsync(string user, string pass, int DocID, bool DocIDSpecified, int LangID, bool LangIDSpecified, object userState) {
            // The completion delegate is built once per client instance and kept in this field, so
            // later async calls reuse the same delegate.
            if ((this.GetDocStringsToTraslateOperationCompleted == null)) {
                this.GetDocStringsToTraslateOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetDocStringsToTraslateOperationCompleted);
            }
            // InvokeAsync captures the caller's synchronization context and later posts the cached
            // callback through it. As a result, the completed event runs in the caller's threading
            // model, for example on a UI thread. userState is returned unchanged in the event args
            // so a handler can tell overlapping calls apart.
            this.InvokeAsync("GetDocStringsToTraslate", new object[] {
                        user,
                        pass,
                        DocID,
                        DocIDSpecified,
                        LangID,
                        LangIDSpecified}, this.GetDocStringsToTraslateOperationCompleted, userState);
        }
        
        /// <remarks/>
        public void GetDocStringsToTraslateAsync(string user, string pass, int DocID, bool DocIDSpecified, int LangID, bool LangIDSpecified) {
            // Forwards with a null userState, so handlers get nothing back to tell which
            // outstanding call finished.
            this.GetDocStringsToTraslateAsync(user, pass, DocID, DocIDSpecified, LangID, LangIDSpecified, null);
        }
        
        /// <summary>
        /// Runs through the captured context once the call ends. arg carries the results array, any
        /// error, the cancel flag and the user state.
        /// </summary>
        private void OnGetDocStringsToTraslateOperationCompleted(object arg) {
            // If no handler is subscribed, the outcome is dropped without notice, and so is any
            // error.
            if ((this.GetDocStringsToTraslateCompleted != null)) {
                // The cast relies on InvokeAsync always posting completion args of this type to
                // the callback.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The raw results array is passed on unread. A handler should check Error and
                // Cancelled before it uses the result.
                this.GetDocStringsToTraslateCompleted(this, new GetDocStringsToTraslateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        /// <summary>
        /// Unlike the list operations, this call delivers its result through ref parameters instead
        /// of a return value. A null ds is sent as a nil element because of IsNullable.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/AddDocTRQ", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void AddDocTRQ([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string user, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string pass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] DocString ds, int DocID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocIDSpecified, ref int AddDocTRQResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool AddDocTRQResultSpecified) {
            // Only five values go out. The two ref parameters are never sent, so whatever the
            // caller put in them is ignored and overwritten below.
            object[] results = this.Invoke("AddDocTRQ", new object[] {
                        user,
                        pass,
                        ds,
                        DocID,
                        DocIDSpecified});
            // Slot zero is the integer result and slot one its Specified flag. When the flag comes
            // back false, the server left the value out and AddDocTRQResult holds the default 0,
            // so read the flag before trusting the number.
            AddDocTRQResult = ((int)(results[0]));
            // Without this copy the caller's flag would keep its old value and could wrongly mark
            // a missing result as present.
            AddDocTRQResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginAddDocTRQ(string user, string pass, DocString ds, int DocID, bool DocIDSpecified, System.AsyncCallback callback, object asyncState) {
            // The ref outputs are not part of this call; EndAddDocTRQ fills them from the
            // response.
            return this.BeginInvoke("AddDocTRQ", new object[] {
                        user,
                        pass,
                        ds,
                        DocID,
                        DocIDSpecified}, callback, asyncState);
        }
        
        /// <remarks/>
        public void EndAddDocTRQ(System.IAsyncResult asyncResult, ref int AddDocTRQResult, ref bool AddDocTRQResultSpecified) {
            // If the call failed, EndInvoke throws here before either ref variable is assigned, so
            // both keep their incoming values.
            object[] results = this.EndInvoke(asyncResult);
            AddDocTRQResult = ((int)(results[0]));
            AddDocTRQResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void AddDocTRQAsync(string user, string pass, DocString ds, int DocID, bool DocIDSpecified, object userState) {
            // Cached completion delegate for AddDocTRQ, created on the first async call only.
            if ((this.AddDocTRQOperationCompleted == null)) {
                this.AddDocTRQOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAddDocTRQOperationCompleted);
            }
            // On this path the integer result and its flag reach handlers only inside
            // AddDocTRQCompletedEventArgs, built from the same results array.
            this.InvokeAsync("AddDocTRQ", new object[] {
                        user,
                        pass,
                        ds,
                        DocID,
                        DocIDSpecified}, this.AddDocTRQOperationCompleted, userState);
        }
        
        /// <remarks/>
        public void AddDocTRQAsync(string user, string pass, DocString ds, int DocID, bool DocIDSpecified) {
            // Overload without userState; it forwards null.
            this.AddDocTRQAsync(user, pass, ds, DocID, DocIDSpecified, null);
        }
        
        private void OnAddDocTRQOperationCompleted(object arg) {
            // An unsubscribed event means a finished AddDocTRQ call, even a failed one, goes
            // unreported.
            if ((this.AddDocTRQCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Both result slots, value then flag, reach the event args in invokeArgs.Results
                // in the same order as in the blocking method.
                this.AddDocTRQCompleted(this, new AddDocTRQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        /// <summary>
        /// sqlFilter and textFilter are sent as given as nullable strings. The proxy does not
        /// inspect or change them, so their meaning and any escaping depend entirely on the
        /// service. Setting AppIdSpecified to false leaves AppId out of the request.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetDocTRQList", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public DocTRQ[] GetDocTRQList([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string user, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string pass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string sqlFilter, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string textFilter, int AppId, [System.Xml.Serialization.XmlIgnoreAttribute()] bool AppIdSpecified) {
            // Six values in declared order; moving the two filter strings would swap what the
            // service receives for each.
            object[] results = this.Invoke("GetDocTRQList", new object[] {
                        user,
                        pass,
                        sqlFilter,
                        textFilter,
                        AppId,
                        AppIdSpecified});
            // Returns null when the response element is nil; otherwise the array may still be
            // empty, so both cases need handling.
            return ((DocTRQ[])(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginGetDocTRQList(string user, string pass, string sqlFilter, string textFilter, int AppId, bool AppIdSpecified, System.AsyncCallback callback, object asyncState) {
            // Non-blocking start; EndGetDocTRQList must receive the returned handle to collect the
            // list.
            return this.BeginInvoke("GetDocTRQList", new object[] {
                        user,
                        pass,
                        sqlFilter,
                        textFilter,
                        AppId,
                        AppIdSpecified}, callback, asyncState);
        }
        
        /// <remarks/>
        public DocTRQ[] EndGetDocTRQList(System.IAsyncResult asyncResult) {
            // Blocks until done if needed and rethrows the call's error here.
            object[] results = this.EndInvoke(asyncResult);
            return ((DocTRQ[])(results[0]));
        }
        
        /// <remarks/>
        public void GetDocTRQListAsync(string user, string pass, string sqlFilter, string textFilter, int AppId, bool AppIdSpecified, object userState) {
            // Cached completion delegate for GetDocTRQList, created once on first async use.
            if ((this.GetDocTRQListOperationCompleted == null)) {
                this.GetDocTRQListOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetDocTRQListOperationCompleted);
            }
            // Same positional order as the blocking method; results reach GetDocTRQListCompleted
            // handlers through the shared completion path.
            this.InvokeAsync("GetDocTRQList", new object[] {
                        user,
                        pass,
                        sqlFilter,
                        textFilter,
                        AppId,
                        AppIdSpecified}, this.GetDocTRQListOperationCompleted, userState);
        }
        
        /// <remarks/>
        public void GetDocTRQListAsync(string user, string pass, string sqlFilter, string textFilter, int AppId, bool AppIdSpecified) {
            // Overload without userState; it forwards null.
            this.GetDocTRQListAsync(user, pass, sqlFilter, textFilter, AppId, AppIdSpecified, null);
        }
        
        private void OnGetDocTRQListOperationCompleted(object arg) {
            // Without a subscriber, the list result and any error are discarded.
            if ((this.GetDocTRQListCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetDocTRQListCompleted(this, new GetDocTRQListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        /// <summary>
        /// The ids travel as an array whose int items use the Microsoft serialization arrays
        /// namespace and may not be nil. The array itself is nullable, so a null docTRQids is sent
        /// as a nil element, not skipped. The outcome comes back as a bool plus its Specified flag.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/ApproveDocTRQ", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void ApproveDocTRQ([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, [System.Xml.Serialization.XmlArrayItemAttribute(IsNullable=false, Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")] [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] int[] docTRQids, ref bool ApproveDocTRQResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool ApproveDocTRQResultSpecified) {
            object[] results = this.Invoke("ApproveDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids});
            // When ApproveDocTRQResultSpecified is false, ApproveDocTRQResult is just the default
            // false, not a value sent by the server.
            ApproveDocTRQResult = ((bool)(results[0]));
            ApproveDocTRQResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginApproveDocTRQ(string admUser, string admPass, int[] docTRQids, System.AsyncCallback callback, object asyncState) {
            // Non-blocking start with the same three values; the bool outcome is collected by
            // EndApproveDocTRQ.
            return this.BeginInvoke("ApproveDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids}, callback, asyncState);
        }
        
        /// <remarks/>
        public void EndApproveDocTRQ(System.IAsyncResult asyncResult, ref bool ApproveDocTRQResult, ref bool ApproveDocTRQResultSpecified) {
            // Any failure is thrown here before the two ref variables are written.
            object[] results = this.EndInvoke(asyncResult);
            ApproveDocTRQResult = ((bool)(results[0]));
            ApproveDocTRQResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void ApproveDocTRQAsync(string admUser, string admPass, int[] docTRQids, object userState) {
            // Cached completion delegate for ApproveDocTRQ.
            if ((this.ApproveDocTRQOperationCompleted == null)) {
                this.ApproveDocTRQOperationCompleted = new System.Threading.SendOrPostCallback(this.OnApproveDocTRQOperationCompleted);
            }
            // The outcome reaches ApproveDocTRQCompleted handlers as the bool and flag in the
            // results array.
            this.InvokeAsync("ApproveDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids}, this.ApproveDocTRQOperationCompleted, userState);
        }
        
        /// <remarks/>
        public void ApproveDocTRQAsync(string admUser, string admPass, int[] docTRQids) {
            // Overload without userState; it forwards null.
            this.ApproveDocTRQAsync(admUser, admPass, docTRQids, null);
        }
        
        private void OnApproveDocTRQOperationCompleted(object arg) {
            // No subscriber means the approval outcome and any error are not reported.
            if ((this.ApproveDocTRQCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ApproveDocTRQCompleted(this, new ApproveDocTRQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        /// <summary>
        /// Same wire shape as ApproveDocTRQ: credentials and an id array go in, a bool and its
        /// Specified flag come out.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DeleteDocTRQ", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void DeleteDocTRQ([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, [System.Xml.Serialization.XmlArrayItemAttribute(IsNullable=false, Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")] [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] int[] docTRQids, ref bool DeleteDocTRQResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool DeleteDocTRQResultSpecified) {
            // The id array is serialized in its given order; duplicate ids are sent as they are.
            object[] results = this.Invoke("DeleteDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids});
            // The result defaults to false when the flag in slot one comes back false, so read the
            // two together.
            DeleteDocTRQResult = ((bool)(results[0]));
            DeleteDocTRQResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginDeleteDocTRQ(string admUser, string admPass, int[] docTRQids, System.AsyncCallback callback, object asyncState) {
            // Non-blocking start; EndDeleteDocTRQ collects the bool outcome.
            return this.BeginInvoke("DeleteDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids}, callback, asyncState);
        }
        
        /// <remarks/>
        public void EndDeleteDocTRQ(System.IAsyncResult asyncResult, ref bool DeleteDocTRQResult, ref bool DeleteDocTRQResultSpecified) {
            // Rethrows the call's error before either ref variable is assigned.
            object[] results = this.EndInvoke(asyncResult);
            DeleteDocTRQResult = ((bool)(results[0]));
            DeleteDocTRQResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void DeleteDocTRQAsync(string admUser, string admPass, int[] docTRQids, object userState) {
            // Cached completion delegate for DeleteDocTRQ.
            if ((this.DeleteDocTRQOperationCompleted == null)) {
                this.DeleteDocTRQOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDeleteDocTRQOperationCompleted);
            }
            // The outcome reaches DeleteDocTRQCompleted handlers through the shared completion
            // path.
            this.InvokeAsync("DeleteDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids}, this.DeleteDocTRQOperationCompleted, userState);
        }
        
        /// <remarks/>
        public void DeleteDocTRQAsync(string admUser, string admPass, int[] docTRQids) {
            // Overload without userState; it forwards null.
            this.DeleteDocTRQAsync(admUser, admPass, docTRQids, null);
        }
        
        private void OnDeleteDocTRQOperationCompleted(object arg) {
            // Without a subscriber, the delete outcome and any error are dropped.
            if ((this.DeleteDocTRQCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DeleteDocTRQCompleted(this, new DeleteDocTRQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        /// <summary>
        /// Each element of docTRQids is an int-string pair, written as a KeyValueOfintstring item
        /// in the Microsoft arrays namespace. That element name and namespace match how
        /// DataContractSerializer writes an int-to-string dictionary. Items go out in array order,
        /// and duplicate keys are passed through unchanged.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/EditDocTRQ", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void EditDocTRQ([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, [System.Xml.Serialization.XmlArrayItemAttribute("KeyValueOfintstring", IsNullable=false, Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")] [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)] ArrayOfKeyValueOfintstringKeyValueOfintstring[] docTRQids, ref bool EditDocTRQResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool EditDocTRQResultSpecified) {
            // A null docTRQids is sent as nil because the array attribute is nullable.
            object[] results = this.Invoke("EditDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids});
            // The bool result and its Specified flag come from slots zero and one.
            EditDocTRQResult = ((bool)(results[0]));
            EditDocTRQResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginEditDocTRQ(string admUser, string admPass, ArrayOfKeyValueOfintstringKeyValueOfintstring[] docTRQids, System.AsyncCallback callback, object asyncState) {
            // Non-blocking start; EndEditDocTRQ fills the outcome.
            return this.BeginInvoke("EditDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids}, callback, asyncState);
        }
        
        /// <remarks/>
        public void EndEditDocTRQ(System.IAsyncResult asyncResult, ref bool EditDocTRQResult, ref bool EditDocTRQResultSpecified) {
            // Throws the call's error here before writing the ref outputs.
            object[] results = this.EndInvoke(asyncResult);
            EditDocTRQResult = ((bool)(results[0]));
            EditDocTRQResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void EditDocTRQAsync(string admUser, string admPass, ArrayOfKeyValueOfintstringKeyValueOfintstring[] docTRQids, object userState) {
            // Cached completion delegate for EditDocTRQ.
            if ((this.EditDocTRQOperationCompleted == null)) {
                this.EditDocTRQOperationCompleted = new System.Threading.SendOrPostCallback(this.OnEditDocTRQOperationCompleted);
            }
            // The outcome reaches EditDocTRQCompleted handlers as the bool and flag in the results
            // array.
            this.InvokeAsync("EditDocTRQ", new object[] {
                        admUser,
                        admPass,
                        docTRQids}, this.EditDocTRQOperationCompleted, userState);
        }
        
        /// <remarks/>
        public void EditDocTRQAsync(string admUser, string admPass, ArrayOfKeyValueOfintstringKeyValueOfintstring[] docTRQids) {
            // Overload without userState; it forwards null.
            this.EditDocTRQAsync(admUser, admPass, docTRQids, null);
        }
        
        private void OnEditDocTRQOperationCompleted(object arg) {
            // An unsubscribed event means the edit result is not seen.
            if ((this.EditDocTRQCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.EditDocTRQCompleted(this, new EditDocTRQCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        /// <summary>
        /// Takes a pack id and a language id, each with its own Specified flag, and returns an
        /// integer through ref parameters. For example, LangIdSpecified false with LangId 3 sends
        /// DocPackId alone.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/ReuseTranslations", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void ReuseTranslations([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, int DocPackId, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocPackIdSpecified, int LangId, [System.Xml.Serialization.XmlIgnoreAttribute()] bool LangIdSpecified, ref int ReuseTranslationsResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool ReuseTranslationsResultSpecified) {
            // Six values in declared order; each flag follows its int and gates only that int.
            object[] results = this.Invoke("ReuseTranslations", new object[] {
                        admUser,
                        admPass,
                        DocPackId,
                        DocPackIdSpecified,
                        LangId,
                        LangIdSpecified});
            // An integer result with its flag; a false flag leaves ReuseTranslationsResult at 0,
            // which is not a server value.
            ReuseTranslationsResult = ((int)(results[0]));
            ReuseTranslationsResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginReuseTranslations(string admUser, string admPass, int DocPackId, bool DocPackIdSpecified, int LangId, bool LangIdSpecified, System.AsyncCallback callback, object asyncState) {
            // Non-blocking start; EndReuseTranslations collects the integer result.
            return this.BeginInvoke("ReuseTranslations", new object[] {
                        admUser,
                        admPass,
                        DocPackId,
                        DocPackIdSpecified,
                        LangId,
                        LangIdSpecified}, callback, asyncState);
        }
        
        /// <remarks/>
        public void EndReuseTranslations(System.IAsyncResult asyncResult, ref int ReuseTranslationsResult, ref bool ReuseTranslationsResultSpecified) {
            // Rethrows the call's error before assigning the ref outputs.
            object[] results = this.EndInvoke(asyncResult);
            ReuseTranslationsResult = ((int)(results[0]));
            ReuseTranslationsResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void ReuseTranslationsAsync(string admUser, string admPass, int DocPackId, bool DocPackIdSpecified, int LangId, bool LangIdSpecified, object userState) {
            // Cached completion delegate for ReuseTranslations.
            if ((this.ReuseTranslationsOperationCompleted == null)) {
                this.ReuseTranslationsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReuseTranslationsOperationCompleted);
            }
            // Results reach ReuseTranslationsCompleted handlers through the shared completion
            // path.
            this.InvokeAsync("ReuseTranslations", new object[] {
                        admUser,
                        admPass,
                        DocPackId,
                        DocPackIdSpecified,
                        LangId,
                        LangIdSpecified}, this.ReuseTranslationsOperationCompleted, userState);
        }
        
        /// <remarks/>
        public void ReuseTranslationsAsync(string admUser, string admPass, int DocPackId, bool DocPackIdSpecified, int LangId, bool LangIdSpecified) {
            // Overload without userState; it forwards null.
            this.ReuseTranslationsAsync(admUser, admPass, DocPackId, DocPackIdSpecified, LangId, LangIdSpecified, null);
        }
        
        private void OnReuseTranslationsOperationCompleted(object arg) {
            // Without a subscriber, the integer result and any error are lost.
            if ((this.ReuseTranslationsCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReuseTranslationsCompleted(this, new ReuseTranslationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        /// <summary>
        /// This call has the widest argument list: credentials, the pack id, DbFromCol and DbToCol,
        /// FromSubstring, SearchType, ToGet and ToSkip, with a Specified flag after each int. The
        /// return element is nullable, so a nil answer deserializes as a null FindResults.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/FindDocString", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public FindResults FindDocString([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, int idDocPack, [System.Xml.Serialization.XmlIgnoreAttribute()] bool idDocPackSpecified, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbFromCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DbToCol, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string FromSubstring, int SearchType, [System.Xml.Serialization.XmlIgnoreAttribute()] bool SearchTypeSpecified, int ToGet, [System.Xml.Serialization.XmlIgnoreAttribute()] bool ToGetSpecified, int ToSkip, [System.Xml.Serialization.XmlIgnoreAttribute()] bool ToSkipSpecified) {
            // Thirteen values in positional order. Each flag gates only the int just before it:
            // with ToGetSpecified false and ToSkipSpecified true, ToGet is dropped but ToSkip is
            // still sent.
            object[] results = this.Invoke("FindDocString", new object[] {
                        strUser,
                        strPass,
                        idDocPack,
                        idDocPackSpecified,
                        DbFromCol,
                        DbToCol,
                        FromSubstring,
                        SearchType,
                        SearchTypeSpecified,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified});
            // Slot zero is the FindResults element, or null when the response marks it nil.
            return ((FindResults)(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginFindDocString(string strUser, string strPass, int idDocPack, bool idDocPackSpecified, string DbFromCol, string DbToCol, string FromSubstring, int SearchType, bool SearchTypeSpecified, int ToGet, bool ToGetSpecified, int ToSkip, bool ToSkipSpecified, System.AsyncCallback callback, object asyncState) {
            // Non-blocking start with the same thirteen values; EndFindDocString collects the
            // FindResults.
            return this.BeginInvoke("FindDocString", new object[] {
                        strUser,
                        strPass,
                        idDocPack,
                        idDocPackSpecified,
                        DbFromCol,
                        DbToCol,
                        FromSubstring,
                        SearchType,
                        SearchTypeSpecified,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified}, callback, asyncState);
        }
        
        /// <remarks/>
        public FindResults EndFindDocString(System.IAsyncResult asyncResult) {
            // Waits if needed and rethrows the call's error here.
            object[] results = this.EndInvoke(asyncResult);
            // Same cast as the blocking form; a nil response gives null.
            return ((FindResults)(results[0]));
        }
        
        /// <remarks/>
        public void FindDocStringAsync(string strUser, string strPass, int idDocPack, bool idDocPackSpecified, string DbFromCol, string DbToCol, string FromSubstring, int SearchType, bool SearchTypeSpecified, int ToGet, bool ToGetSpecified, int ToSkip, bool ToSkipSpecified, object userState) {
            // Cached completion delegate for FindDocString, created on the first async call.
            if ((this.FindDocStringOperationCompleted == null)) {
                this.FindDocStringOperationCompleted = new System.Threading.SendOrPostCallback(this.OnFindDocStringOperationCompleted);
            }
            // Completion goes through OnFindDocStringOperationCompleted via the cached field, and
            // userState comes back in the event args.
            this.InvokeAsync("FindDocString", new object[] {
                        strUser,
                        strPass,
                        idDocPack,
                        idDocPackSpecified,
                        DbFromCol,
                        DbToCol,
                        FromSubstring,
                        SearchType,
                        SearchTypeSpecified,
                        ToGet,
                        ToGetSpecified,
                        ToSkip,
                        ToSkipSpecified}, this.FindDocStringOperationCompleted, userState);
        }
    }
}
