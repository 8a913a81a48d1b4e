/*
 * Client calls for a remote document service over SOAP: adding a document, deleting one, loading
 * an array of TRU records, reading updated details for one document or a pack, and fetching
 * document content for download or preview. Each operation comes in three shapes that share one
 * operation name and one argument order: a blocking call through Invoke, a Begin/End pair for the
 * IAsyncResult pattern, and an XxxAsync method that reports through an XxxCompleted event. Every
 * call sends a name and password as its first two arguments, and every int or bool argument
 * travels with a paired Specified flag. The event-based path caches one SendOrPostCallback per
 * operation in a field, built on first use.
 */
namespace PriteZo {
    
    
    public partial class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// The SOAPAction and both namespaces must match the service contract; with wrapped literal
        /// style all arguments become child elements of one AddDocument element, written in the
        /// order of the Invoke array below.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/AddDocument", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public DocInfo AddDocument([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, int DocPackID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocPackIDSpecified, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string DocName, int DocType, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocTypeSpecified, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] Fisier file) {
            // Invoke looks up this method's serialization attributes by the name "AddDocument", so
            // the array must follow the parameter list exactly. The Specified flags are not sent
            // as elements; by the XmlSerializer Specified convention, a false flag leaves
            // DocPackID or DocType out of the request even when the int holds a value.
            object[] results = this.Invoke("AddDocument", new object[] {
                        admUser,
                        admPass,
                        DocPackID,
                        DocPackIDSpecified,
                        DocName,
                        DocType,
                        DocTypeSpecified,
                        file});
            // The return element is nullable, so a nil response casts to null here and callers
            // must check before using the DocInfo; an error response makes Invoke throw instead of
            // returning.
            return ((DocInfo)(results[0]));
        }

        /// <summary>
        /// Sends the same request without blocking; callback runs when the response arrives and
        /// asyncState comes back on the returned IAsyncResult, which must be passed once to
        /// EndAddDocument.
        /// </summary>
        public System.IAsyncResult BeginAddDocument(string admUser, string admPass, int DocPackID, bool DocPackIDSpecified, string DocName, int DocType, bool DocTypeSpecified, Fisier file, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("AddDocument", new object[] {
                        admUser,
                        admPass,
                        DocPackID,
                        DocPackIDSpecified,
                        DocName,
                        DocType,
                        DocTypeSpecified,
                        file}, callback, asyncState);
        }
        
        public DocInfo EndAddDocument(System.IAsyncResult asyncResult) {
            // EndInvoke waits if the call is still running and throws any error from the exchange
            // here, not in BeginAddDocument.
            object[] results = this.EndInvoke(asyncResult);
            // Same shape as the blocking call: results[0] is the nullable DocInfo.
            return ((DocInfo)(results[0]));
        }
        
        /// <summary>
        /// Event-based variant: nothing is returned here, and the DocInfo arrives later through
        /// AddDocumentCompleted.
        /// </summary>
        public void AddDocumentAsync(string admUser, string admPass, int DocPackID, bool DocPackIDSpecified, string DocName, int DocType, bool DocTypeSpecified, Fisier file, object userState) {
            // The delegate is built once and kept in the field, so repeated calls reuse it; it
            // only forwards to OnAddDocumentOperationCompleted.
            if ((this.AddDocumentOperationCompleted == null)) {
                this.AddDocumentOperationCompleted = new System.Threading.SendOrPostCallback(this.OnAddDocumentOperationCompleted);
            }
            // The base class tracks outstanding calls by userState, so two calls in flight on this
            // client with the same userState are rejected, and the same value is the key for
            // cancelling the call.
            this.InvokeAsync("AddDocument", new object[] {
                        admUser,
                        admPass,
                        DocPackID,
                        DocPackIDSpecified,
                        DocName,
                        DocType,
                        DocTypeSpecified,
                        file}, this.AddDocumentOperationCompleted, userState);
        }
        
        public void AddDocumentAsync(string admUser, string admPass, int DocPackID, bool DocPackIDSpecified, string DocName, int DocType, bool DocTypeSpecified, Fisier file) {
            // Passes null as userState, so only one call with null state can be in flight on this
            // client at a time.
            this.AddDocumentAsync(admUser, admPass, DocPackID, DocPackIDSpecified, DocName, DocType, DocTypeSpecified, file, null);
        }
        
        /// <summary>
        /// Runs through the operation posted by InvokeAsync, so it executes in the synchronization
        /// context captured at the call, such as the UI thread that started it.
        /// </summary>
        private void OnAddDocumentOperationCompleted(object arg) {
            // With no subscribers the result is dropped, and any Error goes unreported.
            if ((this.AddDocumentCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error, Cancelled and UserState are copied unchanged, so a handler can match the
                // call by its userState and should check Error and Cancelled before reading the
                // result.
                this.AddDocumentCompleted(this, new AddDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// No return value is declared; the integer result and its Specified flag come back through
        /// the two ref parameters.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DeleteDoc", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void DeleteDoc([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, int DocID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocIDSpecified, ref int DeleteDocResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool DeleteDocResultSpecified) {
            // Only four arguments are sent; the ref parameters are not in the array, so whatever
            // the caller put in them is ignored and then overwritten.
            object[] results = this.Invoke("DeleteDoc", new object[] {
                        admUser,
                        admPass,
                        DocID,
                        DocIDSpecified});
            // results holds the ref values in parameter order: index 0 is the int result, index 1
            // its Specified flag.
            DeleteDocResult = ((int)(results[0]));
            // Check DeleteDocResultSpecified before trusting DeleteDocResult; a false flag means
            // the response carried no result element.
            DeleteDocResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// Takes no ref parameters; the result and its flag are handed out only by EndDeleteDoc.
        /// </summary>
        public System.IAsyncResult BeginDeleteDoc(string admUser, string admPass, int DocID, bool DocIDSpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DeleteDoc", new object[] {
                        admUser,
                        admPass,
                        DocID,
                        DocIDSpecified}, callback, asyncState);
        }
        
        public void EndDeleteDoc(System.IAsyncResult asyncResult, ref int DeleteDocResult, ref bool DeleteDocResultSpecified) {
            // Throws here any error from the exchange, then fills the ref pair the same way as the
            // blocking call.
            object[] results = this.EndInvoke(asyncResult);
            DeleteDocResult = ((int)(results[0]));
            DeleteDocResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// Event-based variant; the result pair arrives through DeleteDocCompleted instead of ref
        /// parameters.
        /// </summary>
        public void DeleteDocAsync(string admUser, string admPass, int DocID, bool DocIDSpecified, object userState) {
            // Lazily cached delegate, as for AddDocument.
            if ((this.DeleteDocOperationCompleted == null)) {
                this.DeleteDocOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDeleteDocOperationCompleted);
            }
            // Same userState rule: a second call in flight with an equal userState is rejected.
            this.InvokeAsync("DeleteDoc", new object[] {
                        admUser,
                        admPass,
                        DocID,
                        DocIDSpecified}, this.DeleteDocOperationCompleted, userState);
        }
        
        public void DeleteDocAsync(string admUser, string admPass, int DocID, bool DocIDSpecified) {
            // Passes null userState, so overlapping calls from this overload conflict with each
            // other and with other null-state calls on this client.
            this.DeleteDocAsync(admUser, admPass, DocID, DocIDSpecified, null);
        }
        
        private void OnDeleteDocOperationCompleted(object arg) {
            // No subscribers means the outcome of the delete, including an Error, is discarded.
            if ((this.DeleteDocCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The whole Results array is passed on, so both the int and its flag reach the
                // event args.
                this.DeleteDocCompleted(this, new DeleteDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// truInput goes in a nullable array element whose TRU items are written in the PriteZo
        /// data-contract namespace, not the tempuri one used for the wrapper; a null array is sent
        /// as a nil element and an empty array as an element with no items.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/LoadTRU", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void LoadTRU([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, [System.Xml.Serialization.XmlArrayAttribute(IsNullable=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")] TRU[] truInput, int AppID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool AppIDSpecified, int TRUFormat, [System.Xml.Serialization.XmlIgnoreAttribute()] bool TRUFormatSpecified, ref int LoadTRUResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool LoadTRUResultSpecified) {
            // AppID and TRUFormat are sent only when their Specified flags are true; the ref
            // result pair is not part of the request.
            object[] results = this.Invoke("LoadTRU", new object[] {
                        admUser,
                        admPass,
                        truInput,
                        AppID,
                        AppIDSpecified,
                        TRUFormat,
                        TRUFormatSpecified});
            // Index 0 is the int result and index 1 tells whether the server sent it; read the
            // flag first.
            LoadTRUResult = ((int)(results[0]));
            LoadTRUResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// The array is captured into the request now; the result pair comes back only from
        /// EndLoadTRU.
        /// </summary>
        public System.IAsyncResult BeginLoadTRU(string admUser, string admPass, TRU[] truInput, int AppID, bool AppIDSpecified, int TRUFormat, bool TRUFormatSpecified, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("LoadTRU", new object[] {
                        admUser,
                        admPass,
                        truInput,
                        AppID,
                        AppIDSpecified,
                        TRUFormat,
                        TRUFormatSpecified}, callback, asyncState);
        }
        
        public void EndLoadTRU(System.IAsyncResult asyncResult, ref int LoadTRUResult, ref bool LoadTRUResultSpecified) {
            // Throws any error from the exchange before the ref values are assigned.
            object[] results = this.EndInvoke(asyncResult);
            LoadTRUResult = ((int)(results[0]));
            LoadTRUResultSpecified = ((bool)(results[1]));
        }
        
        /// <summary>
        /// Event-based variant; the int result and its flag arrive through LoadTRUCompleted.
        /// </summary>
        public void LoadTRUAsync(string admUser, string admPass, TRU[] truInput, int AppID, bool AppIDSpecified, int TRUFormat, bool TRUFormatSpecified, object userState) {
            if ((this.LoadTRUOperationCompleted == null)) {
                this.LoadTRUOperationCompleted = new System.Threading.SendOrPostCallback(this.OnLoadTRUOperationCompleted);
            }
            // Uses the cached LoadTRU delegate and the same userState rules as the other
            // operations.
            this.InvokeAsync("LoadTRU", new object[] {
                        admUser,
                        admPass,
                        truInput,
                        AppID,
                        AppIDSpecified,
                        TRUFormat,
                        TRUFormatSpecified}, this.LoadTRUOperationCompleted, userState);
        }
        
        public void LoadTRUAsync(string admUser, string admPass, TRU[] truInput, int AppID, bool AppIDSpecified, int TRUFormat, bool TRUFormatSpecified) {
            // Null userState, so at most one null-state call can be in flight on this client.
            this.LoadTRUAsync(admUser, admPass, truInput, AppID, AppIDSpecified, TRUFormat, TRUFormatSpecified, null);
        }
        
        private void OnLoadTRUOperationCompleted(object arg) {
            // Without subscribers the load result and any Error are lost.
            if ((this.LoadTRUCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error and Cancelled are passed through, so handlers must check them before the
                // result.
                this.LoadTRUCompleted(this, new LoadTRUCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Request elements are tempuri-namespaced and the single DocInfo result is nullable.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUpdatedDocInfo", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public DocInfo GetUpdatedDocInfo([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, int DocID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocIDSpecified) {
            // DocID is omitted from the request when DocIDSpecified is false, whatever its value.
            object[] results = this.Invoke("GetUpdatedDocInfo", new object[] {
                        admUser,
                        admPass,
                        DocID,
                        DocIDSpecified});
            // A nil DocInfo in the response casts to null here, so callers must check for it.
            return ((DocInfo)(results[0]));
        }
        
        public System.IAsyncResult BeginGetUpdatedDocInfo(string admUser, string admPass, int DocID, bool DocIDSpecified, System.AsyncCallback callback, object asyncState) {
            // Same request as the blocking call; the result is read by EndGetUpdatedDocInfo.
            return this.BeginInvoke("GetUpdatedDocInfo", new object[] {
                        admUser,
                        admPass,
                        DocID,
                        DocIDSpecified}, callback, asyncState);
        }
        
        public DocInfo EndGetUpdatedDocInfo(System.IAsyncResult asyncResult) {
            // Throws any error from the exchange here, then returns the nullable DocInfo.
            object[] results = this.EndInvoke(asyncResult);
            return ((DocInfo)(results[0]));
        }
        
        /// <summary>
        /// Event-based variant; the DocInfo arrives through GetUpdatedDocInfoCompleted.
        /// </summary>
        public void GetUpdatedDocInfoAsync(string admUser, string admPass, int DocID, bool DocIDSpecified, object userState) {
            if ((this.GetUpdatedDocInfoOperationCompleted == null)) {
                this.GetUpdatedDocInfoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetUpdatedDocInfoOperationCompleted);
            }
            // Reuses the cached delegate; equal userState values cannot overlap.
            this.InvokeAsync("GetUpdatedDocInfo", new object[] {
                        admUser,
                        admPass,
                        DocID,
                        DocIDSpecified}, this.GetUpdatedDocInfoOperationCompleted, userState);
        }
        
        public void GetUpdatedDocInfoAsync(string admUser, string admPass, int DocID, bool DocIDSpecified) {
            // Null userState, with the same one-at-a-time limit as the other null-state overloads.
            this.GetUpdatedDocInfoAsync(admUser, admPass, DocID, DocIDSpecified, null);
        }
        
        private void OnGetUpdatedDocInfoOperationCompleted(object arg) {
            // No subscribers means the DocInfo and any Error are dropped.
            if ((this.GetUpdatedDocInfoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetUpdatedDocInfoCompleted(this, new GetUpdatedDocInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The result is a nullable array element whose DocInfo items are read from the PriteZo
        /// data-contract namespace.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUpdatedDocPack", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.datacontract.org/2004/07/PriteZo")]
        public DocInfo[] GetUpdatedDocPack([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string user, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string pass, int dpID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool dpIDSpecified) {
            // dpID is sent only when dpIDSpecified is true; the argument names differ from the
            // other operations but keep the same name-password-id order.
            object[] results = this.Invoke("GetUpdatedDocPack", new object[] {
                        user,
                        pass,
                        dpID,
                        dpIDSpecified});
            // The array is nullable, and its items are read from the PriteZo namespace.
            // The result can be null or empty, so check both before iterating.
            return ((DocInfo[])(results[0]));
        }
        
        public System.IAsyncResult BeginGetUpdatedDocPack(string user, string pass, int dpID, bool dpIDSpecified, System.AsyncCallback callback, object asyncState) {
            // Same request as the blocking call; the array comes back from EndGetUpdatedDocPack.
            return this.BeginInvoke("GetUpdatedDocPack", new object[] {
                        user,
                        pass,
                        dpID,
                        dpIDSpecified}, callback, asyncState);
        }
        
        public DocInfo[] EndGetUpdatedDocPack(System.IAsyncResult asyncResult) {
            // Throws any error from the exchange; the array it returns can be null or empty like
            // the blocking result.
            object[] results = this.EndInvoke(asyncResult);
            return ((DocInfo[])(results[0]));
        }
        
        /// <summary>
        /// Event-based variant; the DocInfo array arrives through GetUpdatedDocPackCompleted.
        /// </summary>
        public void GetUpdatedDocPackAsync(string user, string pass, int dpID, bool dpIDSpecified, object userState) {
            if ((this.GetUpdatedDocPackOperationCompleted == null)) {
                this.GetUpdatedDocPackOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetUpdatedDocPackOperationCompleted);
            }
            // Cached delegate and userState rules as in the other operations.
            this.InvokeAsync("GetUpdatedDocPack", new object[] {
                        user,
                        pass,
                        dpID,
                        dpIDSpecified}, this.GetUpdatedDocPackOperationCompleted, userState);
        }
        
        public void GetUpdatedDocPackAsync(string user, string pass, int dpID, bool dpIDSpecified) {
            // Null userState limits this overload to one in-flight null-state call on this client.
            this.GetUpdatedDocPackAsync(user, pass, dpID, dpIDSpecified, null);
        }
        
        private void OnGetUpdatedDocPackOperationCompleted(object arg) {
            // Without subscribers the array and any Error are discarded.
            if ((this.GetUpdatedDocPackCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetUpdatedDocPackCompleted(this, new GetUpdatedDocPackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Each of the four ints and the bool bIgnoreES has its own Specified flag; a false flag
        /// omits that element, so setting bIgnoreES to true has no effect unless bIgnoreESSpecified
        /// is also true.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DownloadDoc", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string DownloadDoc([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string user, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string pass, int FileType, [System.Xml.Serialization.XmlIgnoreAttribute()] bool FileTypeSpecified, int SrcType, [System.Xml.Serialization.XmlIgnoreAttribute()] bool SrcTypeSpecified, int SrcID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool SrcIDSpecified, int LangID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool LangIDSpecified, bool bIgnoreES, [System.Xml.Serialization.XmlIgnoreAttribute()] bool bIgnoreESSpecified) {
            // The twelve values alternate value and flag, and their order must match the parameter
            // list for Invoke to serialize them.
            object[] results = this.Invoke("DownloadDoc", new object[] {
                        user,
                        pass,
                        FileType,
                        FileTypeSpecified,
                        SrcType,
                        SrcTypeSpecified,
                        SrcID,
                        SrcIDSpecified,
                        LangID,
                        LangIDSpecified,
                        bIgnoreES,
                        bIgnoreESSpecified});
            // The string result is nullable, so a nil response returns null.
            return ((string)(results[0]));
        }
        
        public System.IAsyncResult BeginDownloadDoc(string user, string pass, int FileType, bool FileTypeSpecified, int SrcType, bool SrcTypeSpecified, int SrcID, bool SrcIDSpecified, int LangID, bool LangIDSpecified, bool bIgnoreES, bool bIgnoreESSpecified, System.AsyncCallback callback, object asyncState) {
            // Same twelve-element request; the string is read by EndDownloadDoc.
            return this.BeginInvoke("DownloadDoc", new object[] {
                        user,
                        pass,
                        FileType,
                        FileTypeSpecified,
                        SrcType,
                        SrcTypeSpecified,
                        SrcID,
                        SrcIDSpecified,
                        LangID,
                        LangIDSpecified,
                        bIgnoreES,
                        bIgnoreESSpecified}, callback, asyncState);
        }
        
        public string EndDownloadDoc(System.IAsyncResult asyncResult) {
            // Throws any error from the exchange here before the string is returned.
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        /// <summary>
        /// Event-based variant; the string arrives through DownloadDocCompleted.
        /// </summary>
        public void DownloadDocAsync(string user, string pass, int FileType, bool FileTypeSpecified, int SrcType, bool SrcTypeSpecified, int SrcID, bool SrcIDSpecified, int LangID, bool LangIDSpecified, bool bIgnoreES, bool bIgnoreESSpecified, object userState) {
            if ((this.DownloadDocOperationCompleted == null)) {
                this.DownloadDocOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDownloadDocOperationCompleted);
            }
            // Cached delegate; two in-flight calls with equal userState are rejected.
            this.InvokeAsync("DownloadDoc", new object[] {
                        user,
                        pass,
                        FileType,
                        FileTypeSpecified,
                        SrcType,
                        SrcTypeSpecified,
                        SrcID,
                        SrcIDSpecified,
                        LangID,
                        LangIDSpecified,
                        bIgnoreES,
                        bIgnoreESSpecified}, this.DownloadDocOperationCompleted, userState);
        }
        
        public void DownloadDocAsync(string user, string pass, int FileType, bool FileTypeSpecified, int SrcType, bool SrcTypeSpecified, int SrcID, bool SrcIDSpecified, int LangID, bool LangIDSpecified, bool bIgnoreES, bool bIgnoreESSpecified) {
            // Null userState, so overlapping calls through this overload conflict.
            this.DownloadDocAsync(user, pass, FileType, FileTypeSpecified, SrcType, SrcTypeSpecified, SrcID, SrcIDSpecified, LangID, LangIDSpecified, bIgnoreES, bIgnoreESSpecified, null);
        }
        
        private void OnDownloadDocOperationCompleted(object arg) {
            // No subscribers means the string and any Error are discarded.
            if ((this.DownloadDocCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DownloadDocCompleted(this, new DownloadDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Sends a document id and language id, each with a Specified flag, and returns one
        /// nullable string.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/PreviewDoc", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string PreviewDoc([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string user, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string pass, int DocID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool DocIDSpecified, int LangID, [System.Xml.Serialization.XmlIgnoreAttribute()] bool LangIDSpecified) {
            // DocID and LangID are left out of the request when their flags are false.
            object[] results = this.Invoke("PreviewDoc", new object[] {
                        user,
                        pass,
                        DocID,
                        DocIDSpecified,
                        LangID,
                        LangIDSpecified});
            // A nil response gives null, so check before using the string.
            return ((string)(results[0]));
        }
        
        public System.IAsyncResult BeginPreviewDoc(string user, string pass, int DocID, bool DocIDSpecified, int LangID, bool LangIDSpecified, System.AsyncCallback callback, object asyncState) {
            // Same six-element request; the string comes from EndPreviewDoc.
            return this.BeginInvoke("PreviewDoc", new object[] {
                        user,
                        pass,
                        DocID,
                        DocIDSpecified,
                        LangID,
                        LangIDSpecified}, callback, asyncState);
        }
        
        public string EndPreviewDoc(System.IAsyncResult asyncResult) {
            // Throws any error from the exchange here.
            object[] results = this.EndInvoke(asyncResult);
            return ((string)(results[0]));
        }
        
        /// <summary>
        /// Event-based variant; the string arrives through PreviewDocCompleted.
        /// </summary>
        public void PreviewDocAsync(string user, string pass, int DocID, bool DocIDSpecified, int LangID, bool LangIDSpecified, object userState) {
            if ((this.PreviewDocOperationCompleted == null)) {
                this.PreviewDocOperationCompleted = new System.Threading.SendOrPostCallback(this.OnPreviewDocOperationCompleted);
            }
            // Uses the cached PreviewDoc delegate and the shared userState rules.
            this.InvokeAsync("PreviewDoc", new object[] {
                        user,
                        pass,
                        DocID,
                        DocIDSpecified,
                        LangID,
                        LangIDSpecified}, this.PreviewDocOperationCompleted, userState);
        }
        
        public void PreviewDocAsync(string user, string pass, int DocID, bool DocIDSpecified, int LangID, bool LangIDSpecified) {
            // Null userState, with the one-at-a-time limit for null-state calls on this client.
            this.PreviewDocAsync(user, pass, DocID, DocIDSpecified, LangID, LangIDSpecified, null);
        }
        
        private void OnPreviewDocOperationCompleted(object arg) {
            // Without subscribers the preview string and any Error are dropped.
            if ((this.PreviewDocCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error, Cancelled and UserState reach the handler unchanged for it to check
                // first.
                this.PreviewDocCompleted(this, new PreviewDocCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
