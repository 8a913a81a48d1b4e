#pragma warning disable 1591

namespace PriteZo {
    using System;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    public partial class GalsaLin : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <remarks/>
        public event AddDocumentCompletedEventHandler AddDocumentCompleted {
            // Synchronized on an instance accessor locks this GalsaLin object for the whole body.
            // Concurrent add and remove calls on any event here, and on any other instance member
            // marked the same way, therefore run one at a time. None of them can lose an update to
            // the delegate field through an interleaved read, combine and write.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Delegate.Combine builds a new delegate instead of changing the old one. When the
                // field is null it returns value itself, and when value is null the current list
                // is kept. Subscribing the same handler twice stores it twice, so it then runs
                // twice per completion. The cast is needed because Combine is typed as Delegate.
                this.AddDocumentCompletedEvent = ((AddDocumentCompletedEventHandler)(System.Delegate.Combine(this.AddDocumentCompletedEvent, value)));
            }
            // The remove accessor takes the same instance lock as add, so a removal cannot
            // interleave with a subscription and undo it.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                // Delegate.Remove takes out only the last occurrence of value. Removing a handler
                // that was never added leaves the field unchanged and does not throw. Removing the
                // only handler sets the field to null, the state raise_AddDocumentCompleted tests
                // for. Example: adding h1 and then h2 gives [h1, h2], removing h1 leaves [h2], and
                // removing h2 leaves null.
                this.AddDocumentCompletedEvent = ((AddDocumentCompletedEventHandler)(System.Delegate.Remove(this.AddDocumentCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Protected, so a derived class can fire the completion itself. Unlike the accessors it
        /// takes no lock, and handlers run on whichever thread calls it.
        /// </summary>
        protected void raise_AddDocumentCompleted(object sender, AddDocumentCompletedEventArgs e) {
            // The field is read once into a local. Add and remove replace the field with a new
            // delegate rather than editing it, so this local keeps a complete, fixed invocation
            // list even if another thread unsubscribes right after the read.
            AddDocumentCompletedEventHandler handler = this.AddDocumentCompletedEvent;
            // Null means no handler is subscribed, and the completion is dropped without error.
            if ((handler != null)) {
                // A multicast delegate calls its handlers in subscription order and passes the
                // same sender and e to each. If one throws, the rest are skipped and the exception
                // reaches whoever called this method.
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event DeleteDocCompletedEventHandler DeleteDocCompleted {
            // DeleteDocCompleted keeps its own delegate field, so its handlers are independent of
            // every other event's, while the one instance lock still covers all of the accessors.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                // Example of the list kept in the field: null, then [h1] after one add, then [h1,
                // h2] after a second add. Each step stores a fresh delegate while the lock is
                // held.
                this.DeleteDocCompletedEvent = ((DeleteDocCompletedEventHandler)(System.Delegate.Combine(this.DeleteDocCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.DeleteDocCompletedEvent = ((DeleteDocCompletedEventHandler)(System.Delegate.Remove(this.DeleteDocCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Passes sender and e through unchanged. Sender is whatever the caller supplies, not
        /// necessarily this instance.
        /// </summary>
        protected void raise_DeleteDocCompleted(object sender, DeleteDocCompletedEventArgs e) {
            DeleteDocCompletedEventHandler handler = this.DeleteDocCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event LoadTRUCompletedEventHandler LoadTRUCompleted {
            // LoadTRUCompleted repeats the same layout. A further event needs all three parts: its
            // delegate field, the two synchronized accessors and a raise_ method built the same
            // way.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.LoadTRUCompletedEvent = ((LoadTRUCompletedEventHandler)(System.Delegate.Combine(this.LoadTRUCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.LoadTRUCompletedEvent = ((LoadTRUCompletedEventHandler)(System.Delegate.Remove(this.LoadTRUCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// A handler attached after the local copy below has been taken is not called for this
        /// completion, only for later ones.
        /// </summary>
        protected void raise_LoadTRUCompleted(object sender, LoadTRUCompletedEventArgs e) {
            LoadTRUCompletedEventHandler handler = this.LoadTRUCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetUpdatedDocInfoCompletedEventHandler GetUpdatedDocInfoCompleted {
            // GetUpdatedDocInfoCompleted shares the instance-wide lock with every other event, so
            // a long run of subscribe or unsubscribe calls on any event briefly blocks this one
            // too.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetUpdatedDocInfoCompletedEvent = ((GetUpdatedDocInfoCompletedEventHandler)(System.Delegate.Combine(this.GetUpdatedDocInfoCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetUpdatedDocInfoCompletedEvent = ((GetUpdatedDocInfoCompletedEventHandler)(System.Delegate.Remove(this.GetUpdatedDocInfoCompletedEvent, value)));
            }
        }
        
        protected void raise_GetUpdatedDocInfoCompleted(object sender, GetUpdatedDocInfoCompletedEventArgs e) {
            // Same snapshot pattern. Checking this.GetUpdatedDocInfoCompletedEvent directly and then calling it could throw if
            // the last handler is removed in between.
            GetUpdatedDocInfoCompletedEventHandler handler = this.GetUpdatedDocInfoCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetUpdatedDocPackCompletedEventHandler GetUpdatedDocPackCompleted {
            // The add accessor here, like all the others, holds the lock only while it builds and
            // stores the new list, not while any handler runs.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetUpdatedDocPackCompletedEvent = ((GetUpdatedDocPackCompletedEventHandler)(System.Delegate.Combine(this.GetUpdatedDocPackCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetUpdatedDocPackCompletedEvent = ((GetUpdatedDocPackCompletedEventHandler)(System.Delegate.Remove(this.GetUpdatedDocPackCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Every handler in the list receives the same e instance, not a copy.
        /// </summary>
        protected void raise_GetUpdatedDocPackCompleted(object sender, GetUpdatedDocPackCompletedEventArgs e) {
            GetUpdatedDocPackCompletedEventHandler handler = this.GetUpdatedDocPackCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event DownloadDocCompletedEventHandler DownloadDocCompleted {
            // Add and remove are the only writers of this field in this class, and both run under
            // the lock. The field therefore holds either null or a delegate of this event's
            // handler type.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.DownloadDocCompletedEvent = ((DownloadDocCompletedEventHandler)(System.Delegate.Combine(this.DownloadDocCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.DownloadDocCompletedEvent = ((DownloadDocCompletedEventHandler)(System.Delegate.Remove(this.DownloadDocCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Does nothing and returns normally when no handler is attached, so a caller need not
        /// check for subscribers first.
        /// </summary>
        protected void raise_DownloadDocCompleted(object sender, DownloadDocCompletedEventArgs e) {
            DownloadDocCompletedEventHandler handler = this.DownloadDocCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event PreviewDocCompletedEventHandler PreviewDocCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.PreviewDocCompletedEvent = ((PreviewDocCompletedEventHandler)(System.Delegate.Combine(this.PreviewDocCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.PreviewDocCompletedEvent = ((PreviewDocCompletedEventHandler)(System.Delegate.Remove(this.PreviewDocCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Same copy, test and call order. If the field were tested and then read a second time for
        /// the call, the last handler could be removed between the two reads.
        /// </summary>
        protected void raise_PreviewDocCompleted(object sender, PreviewDocCompletedEventArgs e) {
            PreviewDocCompletedEventHandler handler = this.PreviewDocCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetDocStringsToTraslateCompletedEventHandler GetDocStringsToTraslateCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetDocStringsToTraslateCompletedEvent = ((GetDocStringsToTraslateCompletedEventHandler)(System.Delegate.Combine(this.GetDocStringsToTraslateCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetDocStringsToTraslateCompletedEvent = ((GetDocStringsToTraslateCompletedEventHandler)(System.Delegate.Remove(this.GetDocStringsToTraslateCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// The order matters here as in every raise_ method: first copy, then test the copy, then
        /// call the copy.
        /// </summary>
        protected void raise_GetDocStringsToTraslateCompleted(object sender, GetDocStringsToTraslateCompletedEventArgs e) {
            GetDocStringsToTraslateCompletedEventHandler handler = this.GetDocStringsToTraslateCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event AddDocTRQCompletedEventHandler AddDocTRQCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.AddDocTRQCompletedEvent = ((AddDocTRQCompletedEventHandler)(System.Delegate.Combine(this.AddDocTRQCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.AddDocTRQCompletedEvent = ((AddDocTRQCompletedEventHandler)(System.Delegate.Remove(this.AddDocTRQCompletedEvent, value)));
            }
        }
        
        protected void raise_AddDocTRQCompleted(object sender, AddDocTRQCompletedEventArgs e) {
            AddDocTRQCompletedEventHandler handler = this.AddDocTRQCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetDocTRQListCompletedEventHandler GetDocTRQListCompleted {
            // The GetDocTRQListCompleted accessors follow the same rules: duplicates are allowed,
            // and removing an absent handler is a no-op.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetDocTRQListCompletedEvent = ((GetDocTRQListCompletedEventHandler)(System.Delegate.Combine(this.GetDocTRQListCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetDocTRQListCompletedEvent = ((GetDocTRQListCompletedEventHandler)(System.Delegate.Remove(this.GetDocTRQListCompletedEvent, value)));
            }
        }
        
        protected void raise_GetDocTRQListCompleted(object sender, GetDocTRQListCompletedEventArgs e) {
            GetDocTRQListCompletedEventHandler handler = this.GetDocTRQListCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event ApproveDocTRQCompletedEventHandler ApproveDocTRQCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.ApproveDocTRQCompletedEvent = ((ApproveDocTRQCompletedEventHandler)(System.Delegate.Combine(this.ApproveDocTRQCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.ApproveDocTRQCompletedEvent = ((ApproveDocTRQCompletedEventHandler)(System.Delegate.Remove(this.ApproveDocTRQCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Handlers here run one after another on the calling thread. A slow handler delays every
        /// handler after it and the caller.
        /// </summary>
        protected void raise_ApproveDocTRQCompleted(object sender, ApproveDocTRQCompletedEventArgs e) {
            ApproveDocTRQCompletedEventHandler handler = this.ApproveDocTRQCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event DeleteDocTRQCompletedEventHandler DeleteDocTRQCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.DeleteDocTRQCompletedEvent = ((DeleteDocTRQCompletedEventHandler)(System.Delegate.Combine(this.DeleteDocTRQCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.DeleteDocTRQCompletedEvent = ((DeleteDocTRQCompletedEventHandler)(System.Delegate.Remove(this.DeleteDocTRQCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// As in the other raise_ methods, an exception from a handler is not caught here and
        /// leaves this method.
        /// </summary>
        protected void raise_DeleteDocTRQCompleted(object sender, DeleteDocTRQCompletedEventArgs e) {
            DeleteDocTRQCompletedEventHandler handler = this.DeleteDocTRQCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event EditDocTRQCompletedEventHandler EditDocTRQCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.EditDocTRQCompletedEvent = ((EditDocTRQCompletedEventHandler)(System.Delegate.Combine(this.EditDocTRQCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.EditDocTRQCompletedEvent = ((EditDocTRQCompletedEventHandler)(System.Delegate.Remove(this.EditDocTRQCompletedEvent, value)));
            }
        }
        
        protected void raise_EditDocTRQCompleted(object sender, EditDocTRQCompletedEventArgs e) {
            EditDocTRQCompletedEventHandler handler = this.EditDocTRQCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event ReuseTranslationsCompletedEventHandler ReuseTranslationsCompleted {
            // A handler may subscribe to ReuseTranslationsCompleted while the event is being
            // raised, because no lock is held during the handler calls. The new handler takes
            // effect from the next raise.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.ReuseTranslationsCompletedEvent = ((ReuseTranslationsCompletedEventHandler)(System.Delegate.Combine(this.ReuseTranslationsCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.ReuseTranslationsCompletedEvent = ((ReuseTranslationsCompletedEventHandler)(System.Delegate.Remove(this.ReuseTranslationsCompletedEvent, value)));
            }
        }
        
        protected void raise_ReuseTranslationsCompleted(object sender, ReuseTranslationsCompletedEventArgs e) {
            ReuseTranslationsCompletedEventHandler handler = this.ReuseTranslationsCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event FindDocStringCompletedEventHandler FindDocStringCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.FindDocStringCompletedEvent = ((FindDocStringCompletedEventHandler)(System.Delegate.Combine(this.FindDocStringCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.FindDocStringCompletedEvent = ((FindDocStringCompletedEventHandler)(System.Delegate.Remove(this.FindDocStringCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Unsubscribing from inside a handler does not stop handlers later in the current call
        /// from running, since the local copy still holds them.
        /// </summary>
        protected void raise_FindDocStringCompleted(object sender, FindDocStringCompletedEventArgs e) {
            FindDocStringCompletedEventHandler handler = this.FindDocStringCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event ChangeDocRecordsCompletedEventHandler ChangeDocRecordsCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.ChangeDocRecordsCompletedEvent = ((ChangeDocRecordsCompletedEventHandler)(System.Delegate.Combine(this.ChangeDocRecordsCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.ChangeDocRecordsCompletedEvent = ((ChangeDocRecordsCompletedEventHandler)(System.Delegate.Remove(this.ChangeDocRecordsCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Same copy, test and call order as the other raise_ methods.
        /// </summary>
        protected void raise_ChangeDocRecordsCompleted(object sender, ChangeDocRecordsCompletedEventArgs e) {
            ChangeDocRecordsCompletedEventHandler handler = this.ChangeDocRecordsCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event AddDocumentByPathCompletedEventHandler AddDocumentByPathCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.AddDocumentByPathCompletedEvent = ((AddDocumentByPathCompletedEventHandler)(System.Delegate.Combine(this.AddDocumentByPathCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.AddDocumentByPathCompletedEvent = ((AddDocumentByPathCompletedEventHandler)(System.Delegate.Remove(this.AddDocumentByPathCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Same copy, test and call order as the other raise_ methods.
        /// </summary>
        protected void raise_AddDocumentByPathCompleted(object sender, AddDocumentByPathCompletedEventArgs e) {
            AddDocumentByPathCompletedEventHandler handler = this.AddDocumentByPathCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event GetBingAcessTokenCompletedEventHandler GetBingAcessTokenCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.GetBingAcessTokenCompletedEvent = ((GetBingAcessTokenCompletedEventHandler)(System.Delegate.Combine(this.GetBingAcessTokenCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.GetBingAcessTokenCompletedEvent = ((GetBingAcessTokenCompletedEventHandler)(System.Delegate.Remove(this.GetBingAcessTokenCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Same copy, test and call order as the other raise_ methods.
        /// </summary>
        protected void raise_GetBingAcessTokenCompleted(object sender, GetBingAcessTokenCompletedEventArgs e) {
            GetBingAcessTokenCompletedEventHandler handler = this.GetBingAcessTokenCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public event CalculateSHA1HashCompletedEventHandler CalculateSHA1HashCompleted {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this.CalculateSHA1HashCompletedEvent = ((CalculateSHA1HashCompletedEventHandler)(System.Delegate.Combine(this.CalculateSHA1HashCompletedEvent, value)));
            }
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this.CalculateSHA1HashCompletedEvent = ((CalculateSHA1HashCompletedEventHandler)(System.Delegate.Remove(this.CalculateSHA1HashCompletedEvent, value)));
            }
        }
        
        /// <summary>
        /// Same copy, test and call order as the other raise_ methods.
        /// </summary>
        protected void raise_CalculateSHA1HashCompleted(object sender, CalculateSHA1HashCompletedEventArgs e) {
            CalculateSHA1HashCompletedEventHandler handler = this.CalculateSHA1HashCompletedEvent;
            if ((handler != null)) {
                handler(sender, e);
            }
        }
        
        /// <remarks/>
        public GalsaLin() {
            // Sets the default endpoint. Url is a settable property of the base class, so a caller
            // can point the proxy at another address after construction and before making calls.
            this.Url = "http://translation.service.example/svc/GalsaLin.svc";
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/UserLoginTest", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void UserLoginTest([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string crtUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string crtPass, ref int UserLoginTestResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool UserLoginTestResultSpecified) {
            // Invoke finds this method's SOAP metadata by the name passed, so the string must
            // match the C# method name exactly. The array order must match the serialized
            // parameters: crtUser, then crtPass. The call blocks until the reply arrives and
            // throws on a SOAP fault or a transport error instead of returning. Neither this form
            // nor the Begin/End form raises a completion event.
            object[] results = this.Invoke("UserLoginTest", new object[] {
                        crtUser,
                        crtPass});
            // The reply array holds the returned values in declaration order: index 0 is the int
            // result and index 1 is its Specified flag. Unboxing with (int) needs a boxed int
            // there, and any other type throws InvalidCastException.
            UserLoginTestResult = ((int)(results[0]));
            // The Specified parameter is marked XmlIgnore, so it is not sent as an element. It
            // reports whether the result element was present in the reply. When it is false, treat
            // UserLoginTestResult as absent rather than as a real answer.
            UserLoginTestResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginUserLoginTest(string crtUser, string crtPass, System.AsyncCallback callback, object asyncState) {
            // Starts the same request and returns at once. The callback, if given, runs once the
            // reply is ready, and asyncState comes back on the returned IAsyncResult. The result
            // can be read only by passing that IAsyncResult to EndUserLoginTest.
            return this.BeginInvoke("UserLoginTest", new object[] {
                        crtUser,
                        crtPass}, callback, asyncState);
        }
        
        /// <remarks/>
        public void EndUserLoginTest(System.IAsyncResult asyncResult, ref int UserLoginTestResult, ref bool UserLoginTestResultSpecified) {
            // EndInvoke waits if the call has not finished and rethrows any error from it here, so
            // this is where a failed Begin call surfaces. It must receive the IAsyncResult that
            // BeginUserLoginTest returned on this instance.
            object[] results = this.EndInvoke(asyncResult);
            // Unpacked by the same positions as the blocking form, so both forms give identical
            // values for the same reply.
            UserLoginTestResult = ((int)(results[0]));
            UserLoginTestResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void UserLoginTestAsync(string crtUser, string crtPass, object userState) {
            // The completion callback is created on first use and kept in a field, so later Async
            // calls reuse the same delegate.
            if ((this.UserLoginTestOperationCompleted == null)) {
                this.UserLoginTestOperationCompleted = new System.Threading.SendOrPostCallback(this.OnUserLoginTestOperationCompleted);
            }
            // InvokeAsync returns immediately. When the call ends, whether it succeeded, failed or
            // was cancelled, the cached callback receives an InvokeCompletedEventArgs. userState
            // comes back unchanged in it, so a caller with several calls outstanding can tell them
            // apart. The same value is what CancelAsync takes.
            this.InvokeAsync("UserLoginTest", new object[] {
                        crtUser,
                        crtPass}, this.UserLoginTestOperationCompleted, userState);
        }

        /// <remarks/>
        public void UserLoginTestAsync(string crtUser, string crtPass) {
            // Passes null as userState, so completions of several calls started this way cannot be
            // told apart by their state.
            this.UserLoginTestAsync(crtUser, crtPass, null);
        }
        
        /// <summary>
        /// SendOrPostCallback is typed to take object, so the argument arrives as object and is
        /// cast back to the InvokeCompletedEventArgs that InvokeAsync supplies.
        /// </summary>
        private void OnUserLoginTestOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // Results, Error, Cancelled and UserState are copied into the operation's own event
            // args and handed to raise_UserLoginTestCompleted. An Error here is not thrown; it is
            // passed on for the handlers to inspect.
            this.raise_UserLoginTestCompleted(this, new UserLoginTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUserList", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute(Namespace="http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        [return: System.Xml.Serialization.XmlArrayAttribute(IsNullable=true)]
        public string[] GetUserList([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass) {
            // The two credentials are sent in this order. Because of IsNullable, a null string
            // goes out as a nil element rather than being left out.
            object[] results = this.Invoke("GetUserList", new object[] {
                        admUser,
                        admPass});
            // The array return carries IsNullable, so a nil reply deserializes to null rather than
            // to an empty array. Callers should be ready for both null and zero length. The item
            // elements are expected in the namespace given by XmlArrayItem.
            return ((string[])(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginGetUserList(string admUser, string admPass, System.AsyncCallback callback, object asyncState) {
            // Same argument order as GetUserList, without blocking. The string array is read later
            // through EndGetUserList.
            return this.BeginInvoke("GetUserList", new object[] {
                        admUser,
                        admPass}, callback, asyncState);
        }
        
        /// <remarks/>
        public string[] EndGetUserList(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            // Same position-0 unpacking as the blocking form. Any exception from the call is
            // rethrown by EndInvoke before this cast.
            return ((string[])(results[0]));
        }
        
        /// <remarks/>
        public void GetUserListAsync(string admUser, string admPass, object userState) {
            // GetUserList has its own cached callback field, separate from the other operations'
            // fields, so its completions reach only its own event.
            if ((this.GetUserListOperationCompleted == null)) {
                this.GetUserListOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetUserListOperationCompleted);
            }
            this.InvokeAsync("GetUserList", new object[] {
                        admUser,
                        admPass}, this.GetUserListOperationCompleted, userState);
        }

        /// <remarks/>
        public void GetUserListAsync(string admUser, string admPass) {
            // Passes null as userState.
            this.GetUserListAsync(admUser, admPass, null);
        }
        
        private void OnGetUserListOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // Copies the completion data into GetUserListCompletedEventArgs and raises the event.
            // A failed call arrives here with Error set rather than as an exception.
            this.raise_GetUserListCompleted(this, new GetUserListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/DeleteUser", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void DeleteUser([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string UserToRemove, ref int DeleteUserResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool DeleteUserResultSpecified) {
            // Three values are sent in this order: admUser, admPass, then UserToRemove. Swapping
            // entries would send each value under the wrong element name.
            object[] results = this.Invoke("DeleteUser", new object[] {
                        admUser,
                        admPass,
                        UserToRemove});
            // Same layout as UserLoginTest: index 0 holds the int result and index 1 says whether
            // it was present.
            DeleteUserResult = ((int)(results[0]));
            DeleteUserResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginDeleteUser(string admUser, string admPass, string UserToRemove, System.AsyncCallback callback, object asyncState) {
            // Non-blocking start with the same three arguments in the same order. The result is
            // read through EndDeleteUser.
            return this.BeginInvoke("DeleteUser", new object[] {
                        admUser,
                        admPass,
                        UserToRemove}, callback, asyncState);
        }
        
        /// <remarks/>
        public void EndDeleteUser(System.IAsyncResult asyncResult, ref int DeleteUserResult, ref bool DeleteUserResultSpecified) {
            // Waits for the call if needed and rethrows its error before anything is unpacked.
            object[] results = this.EndInvoke(asyncResult);
            DeleteUserResult = ((int)(results[0]));
            DeleteUserResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void DeleteUserAsync(string admUser, string admPass, string UserToRemove, object userState) {
            // Created once and then reused, as for the other operations.
            if ((this.DeleteUserOperationCompleted == null)) {
                this.DeleteUserOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDeleteUserOperationCompleted);
            }
            // userState comes back unchanged with the completion and identifies this call.
            this.InvokeAsync("DeleteUser", new object[] {
                        admUser,
                        admPass,
                        UserToRemove}, this.DeleteUserOperationCompleted, userState);
        }

        /// <remarks/>
        public void DeleteUserAsync(string admUser, string admPass, string UserToRemove) {
            // Passes null as userState.
            this.DeleteUserAsync(admUser, admPass, UserToRemove, null);
        }
        
        private void OnDeleteUserOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // Forwards the completion data to raise_DeleteUserCompleted, with any error passed on
            // rather than thrown.
            this.raise_DeleteUserCompleted(this, new DeleteUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/CreateUser", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void CreateUser([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string admPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string newUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string newPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] UserInfo userInfo, ref bool CreateUserResult, [System.Xml.Serialization.XmlIgnoreAttribute()] ref bool CreateUserResultSpecified) {
            // Five values are sent in parameter order, the last being a UserInfo object that the
            // XML serializer writes out as an element. A null userInfo, like a null string, goes
            // out as a nil element.
            object[] results = this.Invoke("CreateUser", new object[] {
                        admUser,
                        admPass,
                        newUser,
                        newPass,
                        userInfo});
            // Here the result is a bool, so a false in CreateUserResult means a real false only
            // when CreateUserResultSpecified is true. Check the flag first, or a missing element
            // is mistaken for a refusal.
            CreateUserResult = ((bool)(results[0]));
            CreateUserResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginCreateUser(string admUser, string admPass, string newUser, string newPass, UserInfo userInfo, System.AsyncCallback callback, object asyncState) {
            // Same five arguments in the same order, without blocking. The outcome is read through
            // EndCreateUser.
            return this.BeginInvoke("CreateUser", new object[] {
                        admUser,
                        admPass,
                        newUser,
                        newPass,
                        userInfo}, callback, asyncState);
        }
        
        /// <remarks/>
        public void EndCreateUser(System.IAsyncResult asyncResult, ref bool CreateUserResult, ref bool CreateUserResultSpecified) {
            // EndInvoke rethrows any failure of the call, so the two casts below run only on a
            // successful reply.
            object[] results = this.EndInvoke(asyncResult);
            CreateUserResult = ((bool)(results[0]));
            CreateUserResultSpecified = ((bool)(results[1]));
        }
        
        /// <remarks/>
        public void CreateUserAsync(string admUser, string admPass, string newUser, string newPass, UserInfo userInfo, object userState) {
            // Created once and then reused, as for the other operations.
            if ((this.CreateUserOperationCompleted == null)) {
                this.CreateUserOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCreateUserOperationCompleted);
            }
            this.InvokeAsync("CreateUser", new object[] {
                        admUser,
                        admPass,
                        newUser,
                        newPass,
                        userInfo}, this.CreateUserOperationCompleted, userState);
        }

        /// <remarks/>
        public void CreateUserAsync(string admUser, string admPass, string newUser, string newPass, UserInfo userInfo) {
            // Passes null as userState.
            this.CreateUserAsync(admUser, admPass, newUser, newPass, userInfo, null);
        }
        
        private void OnCreateUserOperationCompleted(object arg) {
            System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
            // Copies the completion data into CreateUserCompletedEventArgs and raises the event
            // for the subscribed handlers.
            this.raise_CreateUserCompleted(this, new CreateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IGalsaLin/GetUserInfo", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public UserInfo GetUserInfo([System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strUser, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string strPass, [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)] string RequestedUser) {
            // The three strings are sent in this order under their own element names, each as a
            // nil element when null.
            object[] results = this.Invoke("GetUserInfo", new object[] {
                        strUser,
                        strPass,
                        RequestedUser});
            // The return carries IsNullable, so a nil reply comes back as null, and the result
            // must be checked before use.
            return ((UserInfo)(results[0]));
        }
        
        /// <remarks/>
        public System.IAsyncResult BeginGetUserInfo(string strUser, string strPass, string RequestedUser, System.AsyncCallback callback, object asyncState) {
            // Non-blocking start with the same three arguments. The UserInfo is read through
            // EndGetUserInfo.
            return this.BeginInvoke("GetUserInfo", new object[] {
                        strUser,
                        strPass,
                        RequestedUser}, callback, asyncState);
        }
        
        /// <remarks/>
        public UserInfo EndGetUserInfo(System.IAsyncResult asyncResult) {
            // Rethrows any failure of the call. Only on success is index 0 cast to UserInfo.
            object[] results = this.EndInvoke(asyncResult);
            return ((UserInfo)(results[0]));
        }
        
        /// <remarks/>
        public void GetUserInfoAsync(string strUser, string strPass, string RequestedUser, object userState) {
            // Created once and then reused, as for the other operations.
            if ((this.GetUserInfoOperationCompleted == null)) {
                this.GetUserInfoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetUserInfoOperationCompleted);
            }
            // userState comes back unchanged with the completion and identifies this call.
            this.InvokeAsync("GetUserInfo", new object[] {
                        strUser,
                        strPass,
                        RequestedUser}, this.GetUserInfoOperationCompleted, userState);
        }

        /// <remarks/>
        public void GetUserInfoAsync(string strUser, string strPass, string RequestedUser) {
            // Passes null as userState.
            this.GetUserInfoAsync(strUser, strPass, RequestedUser, null);
        }
    }
}

#pragma warning restore 1591
