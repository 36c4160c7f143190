/*
 * A SOAP client for the Merge Companion service, built on SoapHttpClientProtocol: each public
 * method packs its arguments into an object array, calls Invoke with the operation name, and casts
 * the returned array back to the result types. ProcessFile also has an asynchronous form, whose
 * completion is routed through a cached SendOrPostCallback to the ProcessFileCompleted event, with
 * the results wrapped in ProcessFileCompletedEventArgs. Invoke matches arguments to the calling
 * method's parameters by position, so their order and types must agree with the service's
 * operations.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Threading;
using System.Web.Services;
using System.Web.Services.Protocols;

namespace HiTrack_4_MergeCompanion.MergeCompanionWS
{
    /// <summary>
    /// Client proxy for the site's Merge Companion web service (WSMergeCompanion.asmx). The binding
    /// name, namespace and operation names must match the service description. The address starts
    /// as the MCWSUrl setting; MainForm sets Url again before it calls the service.
    /// </summary>
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [WebServiceBinding(Name = "WSMergeCompanionSoap", Namespace = "http://tempuri.org/")]
    public class WSMergeCompanion : SoapHttpClientProtocol
    {
        /// <summary>
        /// Created on the first ProcessFileAsync call and reused for later ones.
        /// </summary>
        private SendOrPostCallback ProcessFileOperationCompleted;

        public WSMergeCompanion()
        {
            // This is only the starting address; assigning Url afterwards redirects every later
            // call on this instance.
            this.Url = global::HiTrack_4_MergeCompanion.Properties.Settings.Default.MCWSUrl;
        }

        public event ProcessFileCompletedEventHandler ProcessFileCompleted;

        [SoapDocumentMethod("http://tempuri.org/Validate", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public bool Validate()
        {
            object[] results = this.Invoke("Validate", new object[0]);
            // Invoke returns the return value first, followed by any out parameters.
            return (bool)results[0];
        }

        [SoapDocumentMethod("http://tempuri.org/MergeSourcesList", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public DataSet MergeSourcesList(string user_name, string facility_name)
        {
            object[] results = this.Invoke("MergeSourcesList", new object[] { user_name, facility_name });
            return (DataSet)results[0];
        }

        /// <summary>
        /// Returns 0 = a file for this source already waits on the server, 1 = bad user, password or
        /// facility, 2 = stored, 3 = access denied, 4 = server location not initialized, 5 = server error.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/UploadFile", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public int UploadFile(int merge_source_id, string user_name, string facility_name, [System.Xml.Serialization.XmlElement(DataType = "base64Binary")] byte[] password, string file_name, [System.Xml.Serialization.XmlElement(DataType = "base64Binary")] byte[] file_data)
        {
            // password and file_data travel as base64 elements, as the XmlElement attributes on
            // those parameters set.
            object[] results = this.Invoke("UploadFile", new object[] { merge_source_id, user_name, facility_name, password, file_name, file_data });
            return (int)results[0];
        }

        /// <summary>
        /// Imports and merges the uploaded file; returns a Merger.BatchStatus number, with a message in m.
        /// </summary>
        [SoapDocumentMethod("http://tempuri.org/ProcessFile", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public int ProcessFile(int merge_source_id, string user_name, [System.Xml.Serialization.XmlElement(DataType = "base64Binary")] byte[] password, string facility_name, string path, out string m)
        {
            object[] results = this.Invoke("ProcessFile", new object[] { merge_source_id, user_name, password, facility_name, path });
            // The out parameter m arrives as the second result element, after the return code.
            m = (string)results[1];
            return (int)results[0];
        }

        public void ProcessFileAsync(int merge_source_id, string user_name, byte[] password, string facility_name, string path)
        {
            this.ProcessFileAsync(merge_source_id, user_name, password, facility_name, path, null);
        }

        public void ProcessFileAsync(int merge_source_id, string user_name, byte[] password, string facility_name, string path, object userState)
        {
            if (this.ProcessFileOperationCompleted == null)
            {
                this.ProcessFileOperationCompleted = new SendOrPostCallback(this.OnProcessFileOperationCompleted);
            }
            // Returns at once; when the call finishes, OnProcessFileOperationCompleted runs on the
            // calling thread's synchronization context. userState lets a caller tell overlapping
            // calls apart and cancel one of them.
            this.InvokeAsync("ProcessFile", new object[] { merge_source_id, user_name, password, facility_name, path }, this.ProcessFileOperationCompleted, userState);
        }

        private void OnProcessFileOperationCompleted(object arg)
        {
            // With no subscribers the completion is dropped, including any error it carries.
            if (this.ProcessFileCompleted != null)
            {
                InvokeCompletedEventArgs invokeArgs = (InvokeCompletedEventArgs)arg;
                this.ProcessFileCompleted(this, new ProcessFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Hides the base method with new and passes straight through; userState must be the same
        /// object that was given to ProcessFileAsync.
        /// </summary>
        public new void CancelAsync(object userState)
        {
            base.CancelAsync(userState);
        }
    }

    public delegate void ProcessFileCompletedEventHandler(object sender, ProcessFileCompletedEventArgs e);

    /// <summary>
    /// Result and m throw (as AsyncCompletedEventArgs does) when the call failed or was cancelled.
    /// </summary>
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    public class ProcessFileCompletedEventArgs : AsyncCompletedEventArgs
    {
        /// <summary>
        /// The raw Invoke results: index 0 holds the return code and index 1 the message.
        /// </summary>
        private object[] results;

        internal ProcessFileCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState)
            : base(exception, cancelled, userState)
        {
            this.results = results;
        }

        public int Result
        {
            get
            {
                // Throws a TargetInvocationException wrapping the call's error, or an
                // InvalidOperationException when the call was cancelled, so results is only read
                // after a successful call.
                this.RaiseExceptionIfNecessary();
                return (int)this.results[0];
            }
        }

        public string m
        {
            get
            {
                this.RaiseExceptionIfNecessary();
                return (string)this.results[1];
            }
        }
    }
}
