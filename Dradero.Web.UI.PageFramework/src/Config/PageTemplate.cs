using System.Collections;
using System.Xml.Serialization;

namespace Dradero.Web.UI.PageFramework.Config
{
	/// <summary>
	/// Container class representing a page template, which
	/// specifies a list of user controls to render along with
	/// a Page instance.
	/// </summary>
	public class PageTemplate
	{
		/// <summary>
		/// Constructors
		/// </summary>
		public PageTemplate()
		{
			// Created here so templates without a Controls element still enumerate as empty.
			Controls = new ArrayList();
		}

		//--Public Members--

		/// <summary>
		/// Template name
		/// </summary>
		[XmlAttribute]
		public string Name;

		/// <summary>
		/// Flag as to whether this template is the default 
		/// template for rendering pages.
		/// </summary>
		[XmlAttribute]
		public bool IsDefault;

		/// <summary>
		/// Collection of Control class instances
		/// </summary>
		[XmlArray,XmlArrayItem("Control",typeof(Control))]
		public ArrayList Controls;
	}
}
