namespace RFDRobo.RFDSetUserRecuperar
{
    #pragma warning disable 1591

    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.CodeDom.Compiler;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;
    using System.Threading;
    using System.Web.Services;
    using System.Web.Services.Description;
    using System.Web.Services.Protocols;

    [WebServiceBinding(Name="RFDSetUserRecuperarSoap", Namespace="http://www.service.example/"), GeneratedCode("System.Web.Services", "2.0.50727.5420"), DebuggerStepThrough, DesignerCategory("code")]
    public class RFDSetUserRecuperar : SoapHttpClientProtocol
    {
        private SendOrPostCallback PegaSenhaTaldaToOperationCompleted;
        private bool useDefaultCredentialsSetExplicitly;
        private PegaSenhaTaldaToCompletedEventHandler PegaSenhaTaldaToCompletedEvent;
        private static List<WeakReference> __ENCList = new List<WeakReference>();

        public RFDSetUserRecuperar()
        {
            List<WeakReference> listaRef = __ENCList;
            Monitor.Enter(listaRef);
            try
            {
                __ENCList.Add(new WeakReference(this));
            }
            finally
            {
                Monitor.Exit(listaRef);
            }
            this.Url = global::RFDRobo.My.MySettings.Default.RFDRobo_RFDSetUserRecuperar_RFDSetUserRecuperar;
            if (this.IsLocalFileSystemWebService(this.Url))
            {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else
            {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }

        public string Url
        {
            get
            {
                return base.Url;
            }
            set
            {
                if (this.IsLocalFileSystemWebService(base.Url) && !this.useDefaultCredentialsSetExplicitly && !this.IsLocalFileSystemWebService(value))
                {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }

        public new bool UseDefaultCredentials
        {
            get
            {
                return base.UseDefaultCredentials;
            }
            set
            {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }

        public event PegaSenhaTaldaToCompletedEventHandler PegaSenhaTaldaToCompleted
        {
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            add
            {
                this.PegaSenhaTaldaToCompletedEvent = (PegaSenhaTaldaToCompletedEventHandler) Delegate.Combine(this.PegaSenhaTaldaToCompletedEvent, value);
            }
            [DebuggerNonUserCode, MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.PegaSenhaTaldaToCompletedEvent = (PegaSenhaTaldaToCompletedEventHandler) Delegate.Remove(this.PegaSenhaTaldaToCompletedEvent, value);
            }
        }

        [SoapDocumentMethod("http://www.service.example/PegaSenhaTaldaTo", RequestNamespace="http://www.service.example/", ResponseNamespace="http://www.service.example/", Use=SoapBindingUse.Literal, ParameterStyle=SoapParameterStyle.Wrapped)]
        public bool PegaSenhaTaldaTo(string Signature, ref string SenhaCriptografada, ref string MsgErro)
        {
            object[] results = this.Invoke("PegaSenhaTaldaTo", new object[] { Signature, SenhaCriptografada, MsgErro });
            SenhaCriptografada = Conversions.ToString(results[1]);
            MsgErro = Conversions.ToString(results[2]);
            return Conversions.ToBoolean(results[0]);
        }

        public void PegaSenhaTaldaToAsync(string Signature, string SenhaCriptografada, string MsgErro)
        {
            this.PegaSenhaTaldaToAsync(Signature, SenhaCriptografada, MsgErro, null);
        }

        public void PegaSenhaTaldaToAsync(string Signature, string SenhaCriptografada, string MsgErro, object userState)
        {
            if (this.PegaSenhaTaldaToOperationCompleted == null)
            {
                this.PegaSenhaTaldaToOperationCompleted = new SendOrPostCallback(this.OnPegaSenhaTaldaToOperationCompleted);
            }
            this.InvokeAsync("PegaSenhaTaldaTo", new object[] { Signature, SenhaCriptografada, MsgErro }, this.PegaSenhaTaldaToOperationCompleted, userState);
        }

        private void OnPegaSenhaTaldaToOperationCompleted(object arg)
        {
            if (this.PegaSenhaTaldaToCompletedEvent != null)
            {
                InvokeCompletedEventArgs e = (InvokeCompletedEventArgs) arg;
                PegaSenhaTaldaToCompletedEventHandler pegaSenhaTaldaToCompletedEvent = this.PegaSenhaTaldaToCompletedEvent;
                if (pegaSenhaTaldaToCompletedEvent != null)
                {
                    pegaSenhaTaldaToCompletedEvent(this, new PegaSenhaTaldaToCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
                }
            }
        }

        public new void CancelAsync(object userState)
        {
            base.CancelAsync(userState);
        }

        private bool IsLocalFileSystemWebService(string url)
        {
            if ((url == null) || (url == string.Empty))
            {
                return false;
            }
            Uri uri = new Uri(url);
            if ((uri.Port >= 0x400) && (string.Compare(uri.Host, "localHost", StringComparison.OrdinalIgnoreCase) == 0))
            {
                return true;
            }
            return false;
        }
    }

    [GeneratedCode("System.Web.Services", "2.0.50727.5420")]
    public delegate void PegaSenhaTaldaToCompletedEventHandler(object sender, PegaSenhaTaldaToCompletedEventArgs e);

    [DesignerCategory("code"), DebuggerStepThrough, GeneratedCode("System.Web.Services", "2.0.50727.5420")]
    public class PegaSenhaTaldaToCompletedEventArgs : AsyncCompletedEventArgs
    {
        private object[] results;

        internal PegaSenhaTaldaToCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, RuntimeHelpers.GetObjectValue(userState))
        {
            this.results = results;
        }

        public bool Result
        {
            get
            {
                this.RaiseExceptionIfNecessary();
                return Conversions.ToBoolean(this.results[0]);
            }
        }

        public string SenhaCriptografada
        {
            get
            {
                this.RaiseExceptionIfNecessary();
                return Conversions.ToString(this.results[1]);
            }
        }

        public string MsgErro
        {
            get
            {
                this.RaiseExceptionIfNecessary();
                return Conversions.ToString(this.results[2]);
            }
        }
    }
}
