using System.Xml.Serialization;

namespace Dradero.Web.UI.PageFramework.Config
{
	/// <summary>
	/// Container class for site page indiviual data
	/// </summary>
	public class Page
	{
		/// <summary>
		/// Constructors
		/// </summary>
		public Page()
		{
			
		}

		//--Public Members--

		/// <summary>
		/// Application relative page path and name
		/// </summary>
		[XmlAttribute]
		public string Path;

		/// <summary>
		/// Regular Experssion describing pages based on application 
		/// relative path info.
		/// </summary>
		[XmlAttribute]
		public string Expression;

		/// <summary>
		/// Name of page user control template to use for page
		/// </summary>
		[XmlAttribute]
		public string TemplateName;
	}
}
