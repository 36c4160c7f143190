using System.Configuration;
using System.Web.Services;
using System.Web.Services.Protocols;

namespace ExceptionReporterWS
{
	/// <summary>
	/// Client proxy of the crash-report web service (001's ReporterService.asmx). The service
	/// address is the "ExceptionReporterWS.ReporterService" setting of the program's .config file.
	/// </summary>
	[System.ComponentModel.DesignerCategory("code")]
	[WebServiceBinding(Name = "ReporterServiceSoap", Namespace = "http://www.galvodex.example/ExceptionReporterWS/")]
	public class ReporterService : SoapHttpClientProtocol
	{
		public ReporterService()
		{
			this.Url = ConfigurationManager.AppSettings["ExceptionReporterWS.ReporterService"];
		}

		[SoapDocumentMethod("http://www.galvodex.example/ExceptionReporterWS/SendExceptionInfo",
			RequestNamespace = "http://www.galvodex.example/ExceptionReporterWS/",
			ResponseNamespace = "http://www.galvodex.example/ExceptionReporterWS/",
			Use = System.Web.Services.Description.SoapBindingUse.Literal,
			ParameterStyle = SoapParameterStyle.Wrapped)]
		public void SendExceptionInfo(string content)
		{
			this.Invoke("SendExceptionInfo", new object[] { content });
		}
	}
}
