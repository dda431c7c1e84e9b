using System.Xml.Serialization;

namespace Dradero.Web.UI.PageFramework.Config
{
	/// <summary>
	/// Container class for page front-end control data, 
	/// such as menus, footers, login panels, etc.
	/// </summary>
	public class Control
	{
		/// <summary>
		/// Constructors
		/// </summary>
		public Control()
		{
			// Placement is the only field given a value here, so a Control element without a
			// ControlPlacement attribute is rendered before the page content.
			ControlPlacement = ControlPlacement.BeforeContent;
		}

		//--Public members--

		/// <summary>
		/// Web page control file relative path and name
		/// </summary>
		[XmlAttribute]
		public string Path;

		/// <summary>
		/// Web page control id
		/// </summary>
		[XmlAttribute]
		public string UniqueName;

		/// <summary>
		/// Control placement
		/// </summary>
		[XmlAttribute]
		public ControlPlacement ControlPlacement;
	}
}
