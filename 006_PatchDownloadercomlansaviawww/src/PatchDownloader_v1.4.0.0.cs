using A;
using System;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Reflection.Emit;
using System.Text;
using System.Threading;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml;
using System.Xml.Serialization;
namespace PatchDownloader.com.lansavia.www
{
	public partial class Service1 : SoapHttpClientProtocol
	{
		private void OntestNewIsValidUserCompleted(object e)
		{
			if (this.newIsValidUserCompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.newIsValidUserCompletedHandler(this, new NewIsValidUserCompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		[SoapDocumentMethod("http://tempuri.org/getEventCalander", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
		public DataSet getEventCalander()
		{
			object[] array = base.Invoke(i.mb(5344), new object[h.dl(4381)]);
			return (DataSet)array[h.dl(4385)];
		}

		public void getEventCalanderAsync()
		{
			this.getEventCalanderAsync(null);
		}

		public void getEventCalanderAsync(object userState)
		{
			if (this.getEventCalanderOperationCompleted == null)
			{
				this.getEventCalanderOperationCompleted = new SendOrPostCallback(this.OngetEventCalanderOperationCompleted);
			}
			base.InvokeAsync(i.mb(5344), new object[h.dl(4389)], this.getEventCalanderOperationCompleted, userState);
		}

		private void OngetEventCalanderOperationCompleted(object e)
		{
			if (this.getEventCalanderCompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.getEventCalanderCompletedHandler(this, new getEventCalanderCompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		[SoapDocumentMethod("http://tempuri.org/getEventMaster", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
		public DataSet getEventMaster()
		{
			object[] array = base.Invoke(i.mb(5377), new object[h.dl(4393)]);
			return (DataSet)array[h.dl(4397)];
		}

		public void getEventMasterAsync()
		{
			this.getEventMasterAsync(null);
		}

		public void getEventMasterAsync(object userState)
		{
			if (this.getEventMasterOperationCompleted == null)
			{
				this.getEventMasterOperationCompleted = new SendOrPostCallback(this.OngetEventMasterOperationCompleted);
			}
			base.InvokeAsync(i.mb(5377), new object[h.dl(4401)], this.getEventMasterOperationCompleted, userState);
		}

		private void OngetEventMasterOperationCompleted(object e)
		{
			if (this.getEventMasterCompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.getEventMasterCompletedHandler(this, new getEventMasterCompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		[SoapHeader("AuthHeaderValue")]
		[SoapDocumentMethod("http://tempuri.org/ActivateSMSServiceDealer", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
		public int ActivateSMSServiceDealer(string ContactName, string CompanyName, string Address, string City, string State, string PinCode, string Ph1, string Ph2, string Mobile, string Email, string ProductFrom, string CDKey1, string CDKey2, string CDKey3)
		{
			string text = i.mb(5406);
			object[] array = new object[h.dl(4405)];
			array[h.dl(4409)] = ContactName;
			array[h.dl(4413)] = CompanyName;
			array[h.dl(4417)] = Address;
			array[h.dl(4421)] = City;
			array[h.dl(4425)] = State;
			array[h.dl(4429)] = PinCode;
			array[h.dl(4433)] = Ph1;
			array[h.dl(4437)] = Ph2;
			array[h.dl(4441)] = Mobile;
			array[h.dl(4445)] = Email;
			array[h.dl(4449)] = ProductFrom;
			array[h.dl(4453)] = CDKey1;
			array[h.dl(4457)] = CDKey2;
			array[h.dl(4461)] = CDKey3;
			object[] array2 = base.Invoke(text, array);
			return (int)array2[h.dl(4465)];
		}

		public void ActivateSMSServiceDealerAsync(string ContactName, string CompanyName, string Address, string City, string State, string PinCode, string Ph1, string Ph2, string Mobile, string Email, string ProductFrom, string CDKey1, string CDKey2, string CDKey3)
		{
			this.ActivateSMSServiceDealerAsync(ContactName, CompanyName, Address, City, State, PinCode, Ph1, Ph2, Mobile, Email, ProductFrom, CDKey1, CDKey2, CDKey3, null);
		}

		public void ActivateSMSServiceDealerAsync(string ContactName, string CompanyName, string Address, string City, string State, string PinCode, string Ph1, string Ph2, string Mobile, string Email, string ProductFrom, string CDKey1, string CDKey2, string CDKey3, object userState)
		{
			if (this.ActivateSMSServiceDealerOperationCompleted == null)
			{
				this.ActivateSMSServiceDealerOperationCompleted = new SendOrPostCallback(this.OnActivateSMSServiceDealerOperationCompleted);
			}
			string text = i.mb(5406);
			object[] array = new object[h.dl(4469)];
			array[h.dl(4473)] = ContactName;
			array[h.dl(4477)] = CompanyName;
			array[h.dl(4481)] = Address;
			array[h.dl(4485)] = City;
			array[h.dl(4489)] = State;
			array[h.dl(4493)] = PinCode;
			array[h.dl(4497)] = Ph1;
			array[h.dl(4501)] = Ph2;
			array[h.dl(4505)] = Mobile;
			array[h.dl(4509)] = Email;
			array[h.dl(4513)] = ProductFrom;
			array[h.dl(4517)] = CDKey1;
			array[h.dl(4521)] = CDKey2;
			array[h.dl(4525)] = CDKey3;
			base.InvokeAsync(text, array, this.ActivateSMSServiceDealerOperationCompleted, userState);
		}

		private void OnActivateSMSServiceDealerOperationCompleted(object e)
		{
			if (this.activateSMSServiceDealerCompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.activateSMSServiceDealerCompletedHandler(this, new ActivateSMSServiceDealerCompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		[SoapHeader("AuthHeaderValue")]
		[SoapDocumentMethod("http://tempuri.org/test11", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
		public string test11()
		{
			object[] array = base.Invoke(i.mb(5455), new object[h.dl(4529)]);
			return (string)array[h.dl(4533)];
		}

		public void test11Async()
		{
			this.test11Async(null);
		}

		public void test11Async(object userState)
		{
			if (this.test11OperationCompleted == null)
			{
				this.test11OperationCompleted = new SendOrPostCallback(this.Ontest11OperationCompleted);
			}
			base.InvokeAsync(i.mb(5455), new object[h.dl(4537)], this.test11OperationCompleted, userState);
		}

		private void Ontest11OperationCompleted(object e)
		{
			if (this.test11CompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.test11CompletedHandler(this, new test11CompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		[SoapHeader("AuthHeaderValue")]
		[SoapDocumentMethod("http://tempuri.org/setDNDSMSService", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
		public bool setDNDSMSService(double CompanyID, string UserName)
		{
			string text = i.mb(5468);
			object[] array = new object[h.dl(4541)];
			array[h.dl(4545)] = CompanyID;
			array[h.dl(4549)] = UserName;
			object[] array2 = base.Invoke(text, array);
			return (bool)array2[h.dl(4553)];
		}

		public void setDNDSMSServiceAsync(double CompanyID, string UserName)
		{
			this.setDNDSMSServiceAsync(CompanyID, UserName, null);
		}

		public void setDNDSMSServiceAsync(double CompanyID, string UserName, object userState)
		{
			if (this.setDNDSMSServiceOperationCompleted == null)
			{
				this.setDNDSMSServiceOperationCompleted = new SendOrPostCallback(this.OnsetDNDSMSServiceOperationCompleted);
			}
			string text = i.mb(5468);
			object[] array = new object[h.dl(4557)];
			array[h.dl(4561)] = CompanyID;
			array[h.dl(4565)] = UserName;
			base.InvokeAsync(text, array, this.setDNDSMSServiceOperationCompleted, userState);
		}

		private void OnsetDNDSMSServiceOperationCompleted(object e)
		{
			if (this.setDNDSMSServiceCompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.setDNDSMSServiceCompletedHandler(this, new setDNDSMSServiceCompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		[SoapHeader("AuthHeaderValue")]
		[SoapDocumentMethod("http://tempuri.org/removeDNDSMSService", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
		public bool removeDNDSMSService(double CompanyID, string UserName)
		{
			string text = i.mb(5501);
			object[] array = new object[h.dl(4569)];
			array[h.dl(4573)] = CompanyID;
			array[h.dl(4577)] = UserName;
			object[] array2 = base.Invoke(text, array);
			return (bool)array2[h.dl(4581)];
		}

		public void removeDNDSMSServiceAsync(double CompanyID, string UserName)
		{
			this.removeDNDSMSServiceAsync(CompanyID, UserName, null);
		}

		public void removeDNDSMSServiceAsync(double CompanyID, string UserName, object userState)
		{
			if (this.removeDNDSMSServiceOperationCompleted == null)
			{
				this.removeDNDSMSServiceOperationCompleted = new SendOrPostCallback(this.OnremoveDNDSMSServiceOperationCompleted);
			}
			string text = i.mb(5501);
			object[] array = new object[h.dl(4585)];
			array[h.dl(4589)] = CompanyID;
			array[h.dl(4593)] = UserName;
			base.InvokeAsync(text, array, this.removeDNDSMSServiceOperationCompleted, userState);
		}

		private void OnremoveDNDSMSServiceOperationCompleted(object e)
		{
			if (this.removeDNDSMSServiceCompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.removeDNDSMSServiceCompletedHandler(this, new removeDNDSMSServiceCompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		[SoapHeader("AuthHeaderValue")]
		[SoapDocumentMethod("http://tempuri.org/getAllDNDActivatedCompany", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
		public DataSet getAllDNDActivatedCompany()
		{
			object[] array = base.Invoke(i.mb(5540), new object[h.dl(4597)]);
			return (DataSet)array[h.dl(4601)];
		}

		public void getAllDNDActivatedCompanyAsync()
		{
			this.getAllDNDActivatedCompanyAsync(null);
		}

		public void getAllDNDActivatedCompanyAsync(object userState)
		{
			if (this.getAllDNDActivatedCompanyOperationCompleted == null)
			{
				this.getAllDNDActivatedCompanyOperationCompleted = new SendOrPostCallback(this.OngetAllDNDActivatedCompanyOperationCompleted);
			}
			base.InvokeAsync(i.mb(5540), new object[h.dl(4605)], this.getAllDNDActivatedCompanyOperationCompleted, userState);
		}

		private void OngetAllDNDActivatedCompanyOperationCompleted(object e)
		{
			if (this.getAllDNDActivatedCompanyCompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.getAllDNDActivatedCompanyCompletedHandler(this, new getAllDNDActivatedCompanyCompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		[SoapHeader("AuthHeaderValue")]
		[SoapDocumentMethod("http://tempuri.org/CheckLastRegistration", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
		public bool CheckLastRegistration(string CdKey, string RegKey)
		{
			string text = i.mb(5591);
			object[] array = new object[h.dl(4609)];
			array[h.dl(4613)] = CdKey;
			array[h.dl(4617)] = RegKey;
			object[] array2 = base.Invoke(text, array);
			return (bool)array2[h.dl(4621)];
		}

		public void CheckLastRegistrationAsync(string CdKey, string RegKey)
		{
			this.CheckLastRegistrationAsync(CdKey, RegKey, null);
		}

		public void CheckLastRegistrationAsync(string CdKey, string RegKey, object userState)
		{
			if (this.CheckLastRegistrationOperationCompleted == null)
			{
				this.CheckLastRegistrationOperationCompleted = new SendOrPostCallback(this.OnCheckLastRegistrationOperationCompleted);
			}
			string text = i.mb(5591);
			object[] array = new object[h.dl(4625)];
			array[h.dl(4629)] = CdKey;
			array[h.dl(4633)] = RegKey;
			base.InvokeAsync(text, array, this.CheckLastRegistrationOperationCompleted, userState);
		}

		private void OnCheckLastRegistrationOperationCompleted(object e)
		{
			if (this.checkLastRegistrationCompletedHandler != null)
			{
				InvokeCompletedEventArgs invokeCompletedEventArgs = (InvokeCompletedEventArgs)e;
				this.checkLastRegistrationCompletedHandler(this, new CheckLastRegistrationCompletedEventArgs(invokeCompletedEventArgs.Results, invokeCompletedEventArgs.Error, invokeCompletedEventArgs.Cancelled, invokeCompletedEventArgs.UserState));
			}
		}

		public new void CancelAsync(object userState)
		{
			base.CancelAsync(userState);
		}

		private bool IsLocalFileSystemWebService(string url)
		{
			if (url == null || url == string.Empty)
			{
				return h.dl(4637) != 0;
			}
			Uri uri = new Uri(url);
			if (uri.Port >= h.dl(4641))
			{
				if (string.Compare(uri.Host, i.mb(5634), (StringComparison)h.dl(4645)) == 0)
				{
					return h.dl(4649) != 0;
				}
			}
			return h.dl(4653) != 0;
		}
	}
	[DebuggerStepThrough]
	[GeneratedCode("System.Xml", "4.7.3056.0")]
	[Serializable]
	[XmlType(Namespace = "http://tempuri.org/")]
	[DesignerCategory("code")]
	[XmlRoot(Namespace = "http://tempuri.org/", IsNullable = false)]
	public class AuthHeader : SoapHeader
	{
		private string userNameField;

		private string passwordField;

		private XmlAttribute[] anyAttrField;

		public string UserName
		{
			get
			{
				return this.userNameField;
			}
			set
			{
				this.userNameField = value;
			}
		}

		public string Password
		{
			get
			{
				return this.passwordField;
			}
			set
			{
				this.passwordField = value;
			}
		}

		[XmlAnyAttribute]
		public XmlAttribute[] AnyAttr
		{
			get
			{
				return this.anyAttrField;
			}
			set
			{
				this.anyAttrField = value;
			}
		}

		public AuthHeader()
		{
		}
	}
}
namespace A
{
	internal class i
	{
		internal static readonly byte[] ma;

		static i()
		{
			if (i.ma == null)
			{
				string @string = "UGF0Y2hEb3dubG9hZGVyJA==";
				byte[] array = Convert.FromBase64String(@string);
				@string = Encoding.UTF8.GetString(array, 0, array.Length);
				Stream manifestResourceStream = Assembly.GetExecutingAssembly().GetManifestResourceStream(@string);
				i.ma = j.mi(97L, manifestResourceStream);
			}
		}

		// The looked-up values sit in an embedded resource the source does not hold: the type's default.
		internal static string mb(int A_0)
		{
			return default(string);
		}
	}
}
namespace PatchDownloader.com.lansavia.www
{
	[GeneratedCode("System.Xml", "4.7.3056.0")]
	[Serializable]
	[XmlType(Namespace = "http://tempuri.org/")]
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	public class SMSDetail
	{
		private string mobiledetailField;

		public string Mobiledetail
		{
			get
			{
				return this.mobiledetailField;
			}
			set
			{
				this.mobiledetailField = value;
			}
		}
	}
	[Serializable]
	[GeneratedCode("System.Xml", "4.7.3056.0")]
	[XmlType(Namespace = "http://tempuri.org/")]
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	public class softwareinfo
	{
		private string cDKeyField;

		private double loginDateField;

		private double cdKeyFirstField;

		private string loginTimeField;

		private double totalAssesseeField;

		private string compNameField;

		public string CDKey
		{
			get
			{
				return this.cDKeyField;
			}
			set
			{
				this.cDKeyField = value;
			}
		}

		public double LoginDate
		{
			get
			{
				return this.loginDateField;
			}
			set
			{
				this.loginDateField = value;
			}
		}

		public double CdKeyFirst
		{
			get
			{
				return this.cdKeyFirstField;
			}
			set
			{
				this.cdKeyFirstField = value;
			}
		}

		public string LoginTime
		{
			get
			{
				return this.loginTimeField;
			}
			set
			{
				this.loginTimeField = value;
			}
		}

		public double TotalAssessee
		{
			get
			{
				return this.totalAssesseeField;
			}
			set
			{
				this.totalAssesseeField = value;
			}
		}

		public string CompName
		{
			get
			{
				return this.compNameField;
			}
			set
			{
				this.compNameField = value;
			}
		}
	}
}
namespace A
{
	internal class j
	{
		private static readonly object mc;

		private static readonly int md;

		private static readonly int me;

		private static readonly MemoryStream mf;

		private static readonly MemoryStream mg;

		private static readonly byte mh;

		static j()
		{
			j.mf = null;
			j.mg = null;
			j.md = 2147483647;
			j.me = int.MinValue;
			j.mf = new MemoryStream(0);
			j.mg = new MemoryStream(0);
			j.mc = new object();
		}

		// The resource it reads is not shipped (no stream): no bytes.
		internal static byte[] mi(long A_0, Stream A_1)
		{
			return new byte[0];
		}
	}
}
namespace PatchDownloader.com.lansavia.www
{
	[Serializable]
	[GeneratedCode("System.Xml", "4.7.3056.0")]
	[XmlType(Namespace = "http://tempuri.org/")]
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	public class todo
	{
		private string rlriField;

		private string rlaiField;

		private int nouField;

		public string rlri
		{
			get
			{
				return this.rlriField;
			}
			set
			{
				this.rlriField = value;
			}
		}

		public string rlai
		{
			get
			{
				return this.rlaiField;
			}
			set
			{
				this.rlaiField = value;
			}
		}

		public int nou
		{
			get
			{
				return this.nouField;
			}
			set
			{
				this.nouField = value;
			}
		}
	}
	[GeneratedCode("System.Xml", "4.7.3056.0")]
	[XmlType(Namespace = "http://tempuri.org/")]
	[Serializable]
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	public class DomainDetails
	{
		private double compIDField;

		private Places placeField;

		public double CompID
		{
			get
			{
				return this.compIDField;
			}
			set
			{
				this.compIDField = value;
			}
		}

		public Places Place
		{
			get
			{
				return this.placeField;
			}
			set
			{
				this.placeField = value;
			}
		}
	}
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	public class CheckCDKeyCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public bool Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (bool)this.results[h.dl(4669)];
			}
		}

		internal CheckCDKeyCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DebuggerStepThrough]
	[DesignerCategory("code")]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	public class testSMSCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public string Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (string)this.results[h.dl(4673)];
			}
		}

		internal testSMSCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DebuggerStepThrough]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	[DesignerCategory("code")]
	public class getDomainDetailCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public DomainDetails Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (DomainDetails)this.results[h.dl(4677)];
			}
		}

		internal getDomainDetailCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	[DebuggerStepThrough]
	[DesignerCategory("code")]
	public class getManCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public todo Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (todo)this.results[h.dl(4681)];
			}
		}

		internal getManCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DesignerCategory("code")]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	[DebuggerStepThrough]
	public class getSMSSenderNameCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public DataSet Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (DataSet)this.results[h.dl(4685)];
			}
		}

		internal getSMSSenderNameCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DesignerCategory("code")]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	[DebuggerStepThrough]
	public class setSMSSenderNameCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public bool Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (bool)this.results[h.dl(4689)];
			}
		}

		internal setSMSSenderNameCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	public class DeleteSMSSenderNameCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public bool Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (bool)this.results[h.dl(4693)];
			}
		}

		internal DeleteSMSSenderNameCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
}
namespace A
{
	internal class k
	{
		internal static readonly byte[] mr;

		internal static readonly Dictionary<int, int> ms;

		private static readonly ModuleHandle mt;

		static k()
		{
			if (k.mr == null)
			{
				string @string = "UGF0Y2hEb3dubG9hZGVyKg==";
				byte[] array = Convert.FromBase64String(@string);
				@string = Encoding.UTF8.GetString(array, 0, array.Length);
				Stream manifestResourceStream = Assembly.GetExecutingAssembly().GetManifestResourceStream(@string);
				k.mr = j.mi(97L, manifestResourceStream);
				k.ms = new Dictionary<int, int>();
				using (BinaryReader binaryReader = new BinaryReader(new MemoryStream(k.mr, false)))
				{
					int num = binaryReader.ReadInt32();
					for (int i = 0; i < num; i++)
					{
						int key = binaryReader.ReadInt32();
						int value = binaryReader.ReadInt32();
						k.ms[key] = value;
					}
				}
			}
			if ((object)typeof(MulticastDelegate) != null)
			{
				k.mt = Assembly.GetExecutingAssembly().GetModules()[0].ModuleHandle;
			}
		}

		public sealed class l
		{
			private static OpCode[] mw;

			private static OpCode[] mx;

			private int my;

			private byte[] mz;

			private DynamicILInfo na;

			private Module nb;

			private Type[] nc;

			private Type[] nd;

			static l()
			{
				k.l.mw = new OpCode[256];
				k.l.mx = new OpCode[256];
				FieldInfo[] fields = typeof(OpCodes).GetFields(BindingFlags.Static | BindingFlags.Public);
				for (int i = 0; i < fields.Length; i++)
				{
					FieldInfo fieldInfo = fields[i];
					OpCode opCode = (OpCode)fieldInfo.GetValue(null);
					ushort num = (ushort)opCode.Value;
					if (num < 256)
					{
						k.l.mw[(int)num] = opCode;
					}
					else
					{
						if ((num & 65280) == 65024)
						{
							k.l.mx[(int)(num & 255)] = opCode;
						}
					}
				}
			}

			public l(MethodBase method, byte[] ilBytes, DynamicILInfo ilInfo)
			{
				this.na = ilInfo;
				this.mz = ilBytes;
				this.my = 0;
				this.nb = method.Module;
				this.nc = ((method is ConstructorInfo) ? null : method.GetGenericArguments());
				this.nd = ((method.DeclaringType == null) ? null : method.DeclaringType.GetGenericArguments());
			}
		}
	}
}
namespace PatchDownloader.com.lansavia.www
{
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	public class getPayrollActivationDateCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public int Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (int)this.results[h.dl(4697)];
			}
		}

		internal getPayrollActivationDateCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DebuggerStepThrough]
	[DesignerCategory("code")]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	public class getPayrollActiveModuleCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public DataSet Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (DataSet)this.results[h.dl(4701)];
			}
		}

		internal getPayrollActiveModuleCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	public class getHeaderByIDCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public string Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (string)this.results[h.dl(4705)];
			}
		}

		internal getHeaderByIDCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DebuggerStepThrough]
	[DesignerCategory("code")]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	public class getCustomerIDCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public string Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (string)this.results[h.dl(4709)];
			}
		}

		internal getCustomerIDCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
	[DesignerCategory("code")]
	[DebuggerStepThrough]
	[GeneratedCode("System.Web.Services", "4.7.3056.0")]
	public class GetGSTReturnDueDateCompletedEventArgs : AsyncCompletedEventArgs
	{
		private object[] results;

		public string Result
		{
			get
			{
				this.RaiseExceptionIfNecessary();
				return (string)this.results[h.dl(4713)];
			}
		}

		internal GetGSTReturnDueDateCompletedEventArgs(object[] results, Exception exception, bool cancelled, object userState) : base(exception, cancelled, userState)
		{
			this.results = results;
		}
	}
}
