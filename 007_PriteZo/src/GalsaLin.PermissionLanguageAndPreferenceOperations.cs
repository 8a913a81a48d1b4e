/*
 * Exposes the operations of a remote SOAP service as methods on a SoapHttpClientProtocol subclass.
 * The operations cover user info, password reset, database file listing, permissions, language
 * lists, column names, user preferences and last query ids. Each operation has four shapes that
 * share one wire call: a blocking method over Invoke, a Begin/End pair over BeginInvoke and
 * EndInvoke, and an event-based Async method whose completion goes through a cached
 * SendOrPostCallback to a private handler that raises the public Completed event. Arguments always
 * travel as an object array ordered like the attributed blocking method's parameters, and each
 * reply array is unpacked by position.
 */
using System;
using System.ComponentModel;
using System.Threading;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

namespace PriteZo
{
    public partial class GalsaLin : SoapHttpClientProtocol
    {
        /// <summary>
        /// Completion handler for the event-based GetUserInfo call. It copies results, error,
        /// cancellation and user state from the base completion args into
        /// GetUserInfoCompletedEventArgs for subscribers.
        /// </summary>
        private void OnGetUserInfoOperationCompleted(object arg)
        {
            // InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast matches
            // what the base class posts.
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            // With no subscriber the reply is dropped without notice, including any Error, so
            // callers of the Async method must attach the event before calling.
            if (GetUserInfoCompleted != null)
            {
                GetUserInfoCompleted(this, new GetUserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The attribute fixes the SOAP action and a wrapped, literal message shape. Invoke finds
        /// this method by the name string it is given, so that string must stay equal to the C#
        /// method name, or the call cannot be mapped.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/SetUserInfo", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void SetUserInfo([XmlElement(IsNullable = true)] string admUser, [XmlElement(IsNullable = true)] string admPass, [XmlElement(IsNullable = true)] string User, [XmlElement(IsNullable = true)] UserInfo userInfo, ref bool SetUserInfoResult, [XmlIgnore] ref bool SetUserInfoResultSpecified)
        {
            // Only the four inputs go into the request array, in signature order; the two ref
            // parameters are filled from the reply rather than sent.
            object[] results = Invoke("SetUserInfo", new object[] { admUser, admPass, User, userInfo });
            // Slot 0 of the reply is the operation result and slot 1 its Specified flag. Under the
            // XmlSerializer Specified convention, a false flag means no result element came back,
            // so the first value then says nothing.
            SetUserInfoResult = (bool)results[0];
            // Both slots are unboxed straight to bool, so the reply must hold a boolean in each
            // position for this to succeed.
            SetUserInfoResultSpecified = (bool)results[1];
        }

        /// <summary>
        /// Starts the same request without blocking. The returned IAsyncResult must later go to
        /// EndSetUserInfo, and callback, if not null, runs when the reply or an error arrives.
        /// </summary>
        public IAsyncResult BeginSetUserInfo(string admUser, string admPass, string User, UserInfo userInfo, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("SetUserInfo", new object[] { admUser, admPass, User, userInfo }, callback, asyncState);
        }

        /// <summary>
        /// Waits for the call begun by BeginSetUserInfo, then unpacks the flag pair in the same
        /// order as the blocking method. A server fault or transport error surfaces here as an
        /// exception, not in Begin.
        /// </summary>
        public void EndSetUserInfo(IAsyncResult asyncResult, ref bool SetUserInfoResult, ref bool SetUserInfoResultSpecified)
        {
            // The IAsyncResult must come from BeginSetUserInfo on this instance, since the array
            // layout read below is specific to this operation.
            object[] results = EndInvoke(asyncResult);
            SetUserInfoResult = (bool)results[0];
            SetUserInfoResultSpecified = (bool)results[1];
        }

        /// <summary>
        /// Event-based variant that returns at once and reports through SetUserInfoCompleted.
        /// userState comes back unchanged in the event args, so a caller can match overlapping
        /// calls to their replies.
        /// </summary>
        public void SetUserInfoAsync(string admUser, string admPass, string User, UserInfo userInfo, object userState)
        {
            // The delegate is built on first use and kept in the field, so later calls on this
            // instance reuse one delegate instead of allocating a new one each time.
            if (SetUserInfoOperationCompleted == null)
            {
                SetUserInfoOperationCompleted = new SendOrPostCallback(OnSetUserInfoOperationCompleted);
            }
            // InvokeAsync posts the completion through the synchronization context current at this
            // call, so a call made on a UI thread gets its event on that thread.
            InvokeAsync("SetUserInfo", new object[] { admUser, admPass, User, userInfo }, SetUserInfoOperationCompleted, userState);
        }

        /// <summary>
        /// Passes a null user state, which is enough when only one call is outstanding at a time.
        /// </summary>
        public void SetUserInfoAsync(string admUser, string admPass, string User, UserInfo userInfo)
        {
            SetUserInfoAsync(admUser, admPass, User, userInfo, null);
        }

        /// <summary>
        /// Turns the base completion args into SetUserInfoCompletedEventArgs. Results is passed
        /// whole, so the typed args see the same two-slot array that EndSetUserInfo unpacks.
        /// </summary>
        private void OnSetUserInfoOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (SetUserInfoCompleted != null)
            {
                // Errors and cancellation reach the subscriber inside the args instead of being
                // thrown on this thread.
                SetUserInfoCompleted(this, new SetUserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Password reset sends the current credentials and the new password as ordinary body
        /// parameters. The reply is the same value-plus-Specified pair that SetUserInfo uses.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/ResetUserPass", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void ResetUserPass([XmlElement(IsNullable = true)] string strUser, [XmlElement(IsNullable = true)] string strPass, [XmlElement(IsNullable = true)] string newPass, ref bool ResetUserPassResult, [XmlIgnore] ref bool ResetUserPassResultSpecified)
        {
            // Every parameter is marked IsNullable, so a null in any slot is serialized as an
            // explicit nil element rather than left out.
            object[] results = Invoke("ResetUserPass", new object[] { strUser, strPass, newPass });
            ResetUserPassResult = (bool)results[0];
            ResetUserPassResultSpecified = (bool)results[1];
        }

        /// <summary>
        /// Non-blocking start of ResetUserPass. Pair it with EndResetUserPass on the returned
        /// IAsyncResult.
        /// </summary>
        public IAsyncResult BeginResetUserPass(string strUser, string strPass, string newPass, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("ResetUserPass", new object[] { strUser, strPass, newPass }, callback, asyncState);
        }

        /// <summary>
        /// Collects the outcome of BeginResetUserPass, reading slot 0 as the result and slot 1 as
        /// its Specified flag, exactly as the blocking form does.
        /// </summary>
        public void EndResetUserPass(IAsyncResult asyncResult, ref bool ResetUserPassResult, ref bool ResetUserPassResultSpecified)
        {
            object[] results = EndInvoke(asyncResult);
            ResetUserPassResult = (bool)results[0];
            ResetUserPassResultSpecified = (bool)results[1];
        }

        /// <summary>
        /// The ResetUserPassOperationCompleted delegate is created on the first call and shared by
        /// every later call on this instance.
        /// </summary>
        public void ResetUserPassAsync(string strUser, string strPass, string newPass, object userState)
        {
            if (ResetUserPassOperationCompleted == null)
            {
                ResetUserPassOperationCompleted = new SendOrPostCallback(OnResetUserPassOperationCompleted);
            }
            InvokeAsync("ResetUserPass", new object[] { strUser, strPass, newPass }, ResetUserPassOperationCompleted, userState);
        }

        public void ResetUserPassAsync(string strUser, string strPass, string newPass)
        {
            ResetUserPassAsync(strUser, strPass, newPass, null);
        }

        /// <summary>
        /// Raises ResetUserPassCompleted only when someone is subscribed, using the same forwarding
        /// pattern as the other handlers.
        /// </summary>
        private void OnResetUserPassOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (ResetUserPassCompleted != null)
            {
                ResetUserPassCompleted(this, new ResetUserPassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Lists MDB files for the given credentials. The return attributes read a nullable XML
        /// array whose items sit in the data contract namespace, so a nil reply becomes null while
        /// an empty element becomes a zero-length array.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/GetMDBFiles", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlArray(IsNullable = true)]
        [return: XmlArrayItem(Namespace = "http://schemas.datacontract.org/2004/07/PriteZo")]
        public MDBFile[] GetMDBFiles([XmlElement(IsNullable = true)] string strUser, [XmlElement(IsNullable = true)] string strPass)
        {
            object[] results = Invoke("GetMDBFiles", new object[] { strUser, strPass });
            // Casting null to an array type succeeds, so a nil reply reaches the caller as null
            // rather than as an exception; callers must check before iterating.
            return (MDBFile[])results[0];
        }

        /// <summary>
        /// Non-blocking start of GetMDBFiles. The result is read later by EndGetMDBFiles.
        /// </summary>
        public IAsyncResult BeginGetMDBFiles(string strUser, string strPass, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("GetMDBFiles", new object[] { strUser, strPass }, callback, asyncState);
        }

        /// <summary>
        /// Returns the same array as GetMDBFiles, including null for a nil reply element.
        /// </summary>
        public MDBFile[] EndGetMDBFiles(IAsyncResult asyncResult)
        {
            object[] results = EndInvoke(asyncResult);
            return (MDBFile[])results[0];
        }

        /// <summary>
        /// The result arrives through GetMDBFilesCompleted, and the first call on an instance
        /// creates the callback delegate.
        /// </summary>
        public void GetMDBFilesAsync(string strUser, string strPass, object userState)
        {
            if (GetMDBFilesOperationCompleted == null)
            {
                GetMDBFilesOperationCompleted = new SendOrPostCallback(OnGetMDBFilesOperationCompleted);
            }
            InvokeAsync("GetMDBFiles", new object[] { strUser, strPass }, GetMDBFilesOperationCompleted, userState);
        }

        /// <summary>
        /// Null user state overload.
        /// </summary>
        public void GetMDBFilesAsync(string strUser, string strPass)
        {
            GetMDBFilesAsync(strUser, strPass, null);
        }

        /// <summary>
        /// Wraps the base results in GetMDBFilesCompletedEventArgs so subscribers get the file
        /// array from slot 0.
        /// </summary>
        private void OnGetMDBFilesOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (GetMDBFilesCompleted != null)
            {
                GetMDBFilesCompleted(this, new GetMDBFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Adds a Permission for User while authenticating with the admUser/admPass pair. A null
        /// perm is sent as nil. The outcome comes back as the value-plus-Specified pair.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/AddPermission", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void AddPermission([XmlElement(IsNullable = true)] string admUser, [XmlElement(IsNullable = true)] string admPass, [XmlElement(IsNullable = true)] string User, [XmlElement(IsNullable = true)] Permission perm, ref bool AddPermissionResult, [XmlIgnore] ref bool AddPermissionResultSpecified)
        {
            // The order admUser, admPass, User, perm must stay aligned with the signature, because
            // the serializer maps array positions to parameters.
            object[] results = Invoke("AddPermission", new object[] { admUser, admPass, User, perm });
            AddPermissionResult = (bool)results[0];
            AddPermissionResultSpecified = (bool)results[1];
        }

        /// <summary>
        /// Non-blocking start of AddPermission with the same four inputs.
        /// </summary>
        public IAsyncResult BeginAddPermission(string admUser, string admPass, string User, Permission perm, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("AddPermission", new object[] { admUser, admPass, User, perm }, callback, asyncState);
        }

        /// <summary>
        /// Unpacks the flag pair for a call started by BeginAddPermission; a fault raised during
        /// the call is thrown here.
        /// </summary>
        public void EndAddPermission(IAsyncResult asyncResult, ref bool AddPermissionResult, ref bool AddPermissionResultSpecified)
        {
            object[] results = EndInvoke(asyncResult);
            AddPermissionResult = (bool)results[0];
            AddPermissionResultSpecified = (bool)results[1];
        }

        /// <summary>
        /// Event-based AddPermission. The result is delivered through AddPermissionCompleted, with
        /// userState echoed back.
        /// </summary>
        public void AddPermissionAsync(string admUser, string admPass, string User, Permission perm, object userState)
        {
            if (AddPermissionOperationCompleted == null)
            {
                AddPermissionOperationCompleted = new SendOrPostCallback(OnAddPermissionOperationCompleted);
            }
            InvokeAsync("AddPermission", new object[] { admUser, admPass, User, perm }, AddPermissionOperationCompleted, userState);
        }

        public void AddPermissionAsync(string admUser, string admPass, string User, Permission perm)
        {
            AddPermissionAsync(admUser, admPass, User, perm, null);
        }

        /// <summary>
        /// Forwards the base completion data to AddPermissionCompleted subscribers, if any are
        /// attached.
        /// </summary>
        private void OnAddPermissionOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (AddPermissionCompleted != null)
            {
                AddPermissionCompleted(this, new AddPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Mirror of AddPermission against the RemPermission action. It takes the same inputs and
        /// returns the same result pair.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/RemPermission", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void RemPermission([XmlElement(IsNullable = true)] string admUser, [XmlElement(IsNullable = true)] string admPass, [XmlElement(IsNullable = true)] string User, [XmlElement(IsNullable = true)] Permission perm, ref bool RemPermissionResult, [XmlIgnore] ref bool RemPermissionResultSpecified)
        {
            // Same argument order as AddPermission; a change to either method's parameters must be
            // mirrored in its array.
            object[] results = Invoke("RemPermission", new object[] { admUser, admPass, User, perm });
            RemPermissionResult = (bool)results[0];
            RemPermissionResultSpecified = (bool)results[1];
        }

        /// <summary>
        /// Non-blocking start of RemPermission.
        /// </summary>
        public IAsyncResult BeginRemPermission(string admUser, string admPass, string User, Permission perm, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("RemPermission", new object[] { admUser, admPass, User, perm }, callback, asyncState);
        }

        /// <summary>
        /// Reads slot 0 as the result and slot 1 as its Specified flag for a call started by
        /// BeginRemPermission.
        /// </summary>
        public void EndRemPermission(IAsyncResult asyncResult, ref bool RemPermissionResult, ref bool RemPermissionResultSpecified)
        {
            object[] results = EndInvoke(asyncResult);
            RemPermissionResult = (bool)results[0];
            RemPermissionResultSpecified = (bool)results[1];
        }

        /// <summary>
        /// The RemPermission delegate is cached on first use like the others, then the call is
        /// queued with the caller's userState.
        /// </summary>
        public void RemPermissionAsync(string admUser, string admPass, string User, Permission perm, object userState)
        {
            if (RemPermissionOperationCompleted == null)
            {
                RemPermissionOperationCompleted = new SendOrPostCallback(OnRemPermissionOperationCompleted);
            }
            InvokeAsync("RemPermission", new object[] { admUser, admPass, User, perm }, RemPermissionOperationCompleted, userState);
        }

        public void RemPermissionAsync(string admUser, string admPass, string User, Permission perm)
        {
            RemPermissionAsync(admUser, admPass, User, perm, null);
        }

        /// <summary>
        /// Delivers the RemPermission outcome to subscribers; without one, the result and any error
        /// are discarded.
        /// </summary>
        private void OnRemPermissionOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (RemPermissionCompleted != null)
            {
                RemPermissionCompleted(this, new RemPermissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Fetches the permissions of RequestedUser while authenticating as strUser. The nullable
        /// array attributes give null for a nil reply and an empty array for an empty one.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/GetPermissions", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlArray(IsNullable = true)]
        [return: XmlArrayItem(Namespace = "http://schemas.datacontract.org/2004/07/PriteZo")]
        public Permission[] GetPermissions([XmlElement(IsNullable = true)] string strUser, [XmlElement(IsNullable = true)] string strPass, [XmlElement(IsNullable = true)] string RequestedUser)
        {
            // Three inputs in signature order. RequestedUser is separate from strUser, so one
            // account can query another.
            object[] results = Invoke("GetPermissions", new object[] { strUser, strPass, RequestedUser });
            return (Permission[])results[0];
        }

        /// <summary>
        /// Non-blocking start of GetPermissions.
        /// </summary>
        public IAsyncResult BeginGetPermissions(string strUser, string strPass, string RequestedUser, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("GetPermissions", new object[] { strUser, strPass, RequestedUser }, callback, asyncState);
        }

        /// <summary>
        /// Returns slot 0 of the reply as the permission array, which may be null.
        /// </summary>
        public Permission[] EndGetPermissions(IAsyncResult asyncResult)
        {
            object[] results = EndInvoke(asyncResult);
            return (Permission[])results[0];
        }

        /// <summary>
        /// Event-based GetPermissions. The array arrives through GetPermissionsCompleted.
        /// </summary>
        public void GetPermissionsAsync(string strUser, string strPass, string RequestedUser, object userState)
        {
            if (GetPermissionsOperationCompleted == null)
            {
                GetPermissionsOperationCompleted = new SendOrPostCallback(OnGetPermissionsOperationCompleted);
            }
            InvokeAsync("GetPermissions", new object[] { strUser, strPass, RequestedUser }, GetPermissionsOperationCompleted, userState);
        }

        public void GetPermissionsAsync(string strUser, string strPass, string RequestedUser)
        {
            GetPermissionsAsync(strUser, strPass, RequestedUser, null);
        }

        /// <summary>
        /// Wraps the results for GetPermissionsCompleted subscribers.
        /// </summary>
        private void OnGetPermissionsOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (GetPermissionsCompleted != null)
            {
                GetPermissionsCompleted(this, new GetPermissionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Parameterless lookup that returns a string list. Its items use the serialization arrays
        /// namespace, which is how data-contract services encode arrays of strings.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/GetGoogleLangIds", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlArray(IsNullable = true)]
        [return: XmlArrayItem(Namespace = "http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        public string[] GetGoogleLangIds()
        {
            // An empty array is still passed, because Invoke expects one entry per declared
            // parameter and there are none.
            object[] results = Invoke("GetGoogleLangIds", new object[0]);
            return (string[])results[0];
        }

        /// <summary>
        /// Non-blocking start. Only the callback and state are needed, since the operation takes no
        /// inputs.
        /// </summary>
        public IAsyncResult BeginGetGoogleLangIds(AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("GetGoogleLangIds", new object[0], callback, asyncState);
        }

        /// <summary>
        /// Returns slot 0 as a string array, which may be null for a nil reply.
        /// </summary>
        public string[] EndGetGoogleLangIds(IAsyncResult asyncResult)
        {
            object[] results = EndInvoke(asyncResult);
            return (string[])results[0];
        }

        /// <summary>
        /// Event-based form. userState is the only value supplied by the caller.
        /// </summary>
        public void GetGoogleLangIdsAsync(object userState)
        {
            if (GetGoogleLangIdsOperationCompleted == null)
            {
                GetGoogleLangIdsOperationCompleted = new SendOrPostCallback(OnGetGoogleLangIdsOperationCompleted);
            }
            InvokeAsync("GetGoogleLangIds", new object[0], GetGoogleLangIdsOperationCompleted, userState);
        }

        /// <summary>
        /// Null user state overload.
        /// </summary>
        public void GetGoogleLangIdsAsync()
        {
            GetGoogleLangIdsAsync(null);
        }

        /// <summary>
        /// Forwards the lookup result to GetGoogleLangIdsCompleted subscribers.
        /// </summary>
        private void OnGetGoogleLangIdsOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (GetGoogleLangIdsCompleted != null)
            {
                GetGoogleLangIdsCompleted(this, new GetGoogleLangIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Same parameterless string-array shape as the lookup above, bound to its own SOAP action.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/GetBingLangIds", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlArray(IsNullable = true)]
        [return: XmlArrayItem(Namespace = "http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        public string[] GetBingLangIds()
        {
            // Empty argument array because the operation declares no parameters.
            object[] results = Invoke("GetBingLangIds", new object[0]);
            return (string[])results[0];
        }

        public IAsyncResult BeginGetBingLangIds(AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("GetBingLangIds", new object[0], callback, asyncState);
        }

        public string[] EndGetBingLangIds(IAsyncResult asyncResult)
        {
            object[] results = EndInvoke(asyncResult);
            return (string[])results[0];
        }

        /// <summary>
        /// Creates the completion delegate once, then queues the call.
        /// </summary>
        public void GetBingLangIdsAsync(object userState)
        {
            if (GetBingLangIdsOperationCompleted == null)
            {
                GetBingLangIdsOperationCompleted = new SendOrPostCallback(OnGetBingLangIdsOperationCompleted);
            }
            InvokeAsync("GetBingLangIds", new object[0], GetBingLangIdsOperationCompleted, userState);
        }

        public void GetBingLangIdsAsync()
        {
            GetBingLangIdsAsync(null);
        }

        /// <summary>
        /// Wraps the results for GetBingLangIdsCompleted subscribers.
        /// </summary>
        private void OnGetBingLangIdsOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (GetBingLangIdsCompleted != null)
            {
                GetBingLangIdsCompleted(this, new GetBingLangIdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Parameterless lookup of language names. It uses the same nullable string-array reply
        /// shape as the two id lookups.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/GetLangNames", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlArray(IsNullable = true)]
        [return: XmlArrayItem(Namespace = "http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        public string[] GetLangNames()
        {
            // Slot 0 holds the returned names; a nil reply yields null.
            object[] results = Invoke("GetLangNames", new object[0]);
            return (string[])results[0];
        }

        public IAsyncResult BeginGetLangNames(AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("GetLangNames", new object[0], callback, asyncState);
        }

        /// <summary>
        /// Completes a BeginGetLangNames call and returns the same array as the blocking form.
        /// </summary>
        public string[] EndGetLangNames(IAsyncResult asyncResult)
        {
            object[] results = EndInvoke(asyncResult);
            return (string[])results[0];
        }

        /// <summary>
        /// Event-based GetLangNames. The names arrive through GetLangNamesCompleted.
        /// </summary>
        public void GetLangNamesAsync(object userState)
        {
            if (GetLangNamesOperationCompleted == null)
            {
                GetLangNamesOperationCompleted = new SendOrPostCallback(OnGetLangNamesOperationCompleted);
            }
            InvokeAsync("GetLangNames", new object[0], GetLangNamesOperationCompleted, userState);
        }

        public void GetLangNamesAsync()
        {
            GetLangNamesAsync(null);
        }

        /// <summary>
        /// Forwards the names to subscribers, if any are attached.
        /// </summary>
        private void OnGetLangNamesOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (GetLangNamesCompleted != null)
            {
                GetLangNamesCompleted(this, new GetLangNamesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Returns column names for a table. Unlike most operations here, it sends no credentials,
        /// only the database name and the table name.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/GetAllColumns", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlArray(IsNullable = true)]
        [return: XmlArrayItem(Namespace = "http://schemas.microsoft.com/2003/10/Serialization/Arrays")]
        public string[] GetAllColumns([XmlElement(IsNullable = true)] string dbName, [XmlElement(IsNullable = true)] string dbTable)
        {
            // dbName comes first and dbTable second; swapping them would still serialize but ask
            // for a different table.
            object[] results = Invoke("GetAllColumns", new object[] { dbName, dbTable });
            return (string[])results[0];
        }

        public IAsyncResult BeginGetAllColumns(string dbName, string dbTable, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("GetAllColumns", new object[] { dbName, dbTable }, callback, asyncState);
        }

        /// <summary>
        /// Completes a BeginGetAllColumns call, returning slot 0 as the column list.
        /// </summary>
        public string[] EndGetAllColumns(IAsyncResult asyncResult)
        {
            object[] results = EndInvoke(asyncResult);
            return (string[])results[0];
        }

        /// <summary>
        /// Event-based GetAllColumns, with the delegate cached on the first call.
        /// </summary>
        public void GetAllColumnsAsync(string dbName, string dbTable, object userState)
        {
            if (GetAllColumnsOperationCompleted == null)
            {
                GetAllColumnsOperationCompleted = new SendOrPostCallback(OnGetAllColumnsOperationCompleted);
            }
            InvokeAsync("GetAllColumns", new object[] { dbName, dbTable }, GetAllColumnsOperationCompleted, userState);
        }

        public void GetAllColumnsAsync(string dbName, string dbTable)
        {
            GetAllColumnsAsync(dbName, dbTable, null);
        }

        /// <summary>
        /// Wraps the column list for GetAllColumnsCompleted subscribers.
        /// </summary>
        private void OnGetAllColumnsOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (GetAllColumnsCompleted != null)
            {
                GetAllColumnsCompleted(this, new GetAllColumnsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Returns one UserPref for the given credentials. The nullable return element means a nil
        /// reply becomes null, so callers must handle a missing preference record.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/GetUserPref", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement(IsNullable = true)]
        public UserPref GetUserPref([XmlElement(IsNullable = true)] string strUser, [XmlElement(IsNullable = true)] string strPass)
        {
            // Slot 0 is the deserialized UserPref object, or null.
            object[] results = Invoke("GetUserPref", new object[] { strUser, strPass });
            return (UserPref)results[0];
        }

        public IAsyncResult BeginGetUserPref(string strUser, string strPass, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("GetUserPref", new object[] { strUser, strPass }, callback, asyncState);
        }

        /// <summary>
        /// Completes BeginGetUserPref and returns the same object or null.
        /// </summary>
        public UserPref EndGetUserPref(IAsyncResult asyncResult)
        {
            object[] results = EndInvoke(asyncResult);
            return (UserPref)results[0];
        }

        /// <summary>
        /// Event-based GetUserPref. The preference arrives through GetUserPrefCompleted.
        /// </summary>
        public void GetUserPrefAsync(string strUser, string strPass, object userState)
        {
            if (GetUserPrefOperationCompleted == null)
            {
                GetUserPrefOperationCompleted = new SendOrPostCallback(OnGetUserPrefOperationCompleted);
            }
            InvokeAsync("GetUserPref", new object[] { strUser, strPass }, GetUserPrefOperationCompleted, userState);
        }

        public void GetUserPrefAsync(string strUser, string strPass)
        {
            GetUserPrefAsync(strUser, strPass, null);
        }

        /// <summary>
        /// Wraps the results for GetUserPrefCompleted subscribers.
        /// </summary>
        private void OnGetUserPrefOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (GetUserPrefCompleted != null)
            {
                GetUserPrefCompleted(this, new GetUserPrefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Stores NewUserPref for the given credentials. The operation declares no result, so the
        /// only sign of failure is an exception.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/SetUserPref", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public void SetUserPref([XmlElement(IsNullable = true)] string strUser, [XmlElement(IsNullable = true)] string strPass, [XmlElement(IsNullable = true)] UserPref NewUserPref)
        {
            // The array returned by Invoke is ignored, as there are no return or ref values to
            // read.
            Invoke("SetUserPref", new object[] { strUser, strPass, NewUserPref });
        }

        public IAsyncResult BeginSetUserPref(string strUser, string strPass, UserPref NewUserPref, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("SetUserPref", new object[] { strUser, strPass, NewUserPref }, callback, asyncState);
        }

        /// <summary>
        /// EndInvoke is still needed, both to wait for the reply and to raise any fault from the
        /// call.
        /// </summary>
        public void EndSetUserPref(IAsyncResult asyncResult)
        {
            EndInvoke(asyncResult);
        }

        /// <summary>
        /// Event-based SetUserPref. Completion is signalled through SetUserPrefCompleted with no
        /// payload.
        /// </summary>
        public void SetUserPrefAsync(string strUser, string strPass, UserPref NewUserPref, object userState)
        {
            if (SetUserPrefOperationCompleted == null)
            {
                SetUserPrefOperationCompleted = new SendOrPostCallback(OnSetUserPrefOperationCompleted);
            }
            InvokeAsync("SetUserPref", new object[] { strUser, strPass, NewUserPref }, SetUserPrefOperationCompleted, userState);
        }

        public void SetUserPrefAsync(string strUser, string strPass, UserPref NewUserPref)
        {
            SetUserPrefAsync(strUser, strPass, NewUserPref, null);
        }

        /// <summary>
        /// Uses plain AsyncCompletedEventArgs because there is no result to expose; Results from
        /// the base args is not passed on.
        /// </summary>
        private void OnSetUserPrefOperationCompleted(object arg)
        {
            InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
            if (SetUserPrefCompleted != null)
            {
                // Subscribers learn only whether the call failed or was cancelled, plus their
                // userState.
                SetUserPrefCompleted(this, new AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Returns a LastQueryId for the given credentials. As with GetUserPref, a nil reply
        /// element is read as null.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/IGalsaLin/GetLastQuerysId", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [return: XmlElement(IsNullable = true)]
        public LastQueryId GetLastQuerysId([XmlElement(IsNullable = true)] string strUser, [XmlElement(IsNullable = true)] string strPass)
        {
            object[] results = Invoke("GetLastQuerysId", new object[] { strUser, strPass });
            // Slot 0 holds the LastQueryId, or null when the reply carried nil.
            return (LastQueryId)results[0];
        }

        /// <summary>
        /// Non-blocking start of GetLastQuerysId.
        /// </summary>
        public IAsyncResult BeginGetLastQuerysId(string strUser, string strPass, AsyncCallback callback, object asyncState)
        {
            return BeginInvoke("GetLastQuerysId", new object[] { strUser, strPass }, callback, asyncState);
        }

        /// <summary>
        /// Completes the call and returns the same LastQueryId or null as the blocking form.
        /// </summary>
        public LastQueryId EndGetLastQuerysId(IAsyncResult asyncResult)
        {
            object[] results = EndInvoke(asyncResult);
            return (LastQueryId)results[0];
        }

        /// <summary>
        /// Event-based GetLastQuerysId, with the completion delegate cached on the first call.
        /// </summary>
        public void GetLastQuerysIdAsync(string strUser, string strPass, object userState)
        {
            if (GetLastQuerysIdOperationCompleted == null)
            {
                GetLastQuerysIdOperationCompleted = new SendOrPostCallback(OnGetLastQuerysIdOperationCompleted);
            }
            InvokeAsync("GetLastQuerysId", new object[] { strUser, strPass }, GetLastQuerysIdOperationCompleted, userState);
        }

        /// <summary>
        /// Null user state overload.
        /// </summary>
        public void GetLastQuerysIdAsync(string strUser, string strPass)
        {
            GetLastQuerysIdAsync(strUser, strPass, null);
        }
    }
}
