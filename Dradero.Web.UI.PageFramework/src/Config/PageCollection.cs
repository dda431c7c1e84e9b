using System;
using System.Collections;
using System.Xml.Serialization;

namespace Dradero.Web.UI.PageFramework.Config
{
	/// <summary>
	/// Page class collection
	/// </summary>
	[XmlRoot("Pages")]
	public class PageCollection:CollectionBase
	{
		//--Public Members--

		/// <summary>
		/// Default page template name to use on site pages
		/// </summary>
		[XmlAttribute]
		public string DefaultTemplateName;

		/// <summary>
		/// Class collection indexer
		/// </summary>
		[XmlArrayItem("Page")]
		public Page this[int index] 
		{
			get 
			{
				// The cast throws InvalidCastException if something other than a Page was stored
				// through the non-generic IList view.
				return (Page)List[index];
			}
			set
			{
				List[index] = value;
			}
		}

		/// <summary>
		/// Page class add method
		/// </summary>
		public void Add(Page page)
		{
			// Order matters: FindPage returns the first matching entry, so earlier pages take
			// precedence over later patterns.
			List.Add(page);
		}
		
		/// <summary>
		/// page class insert method
		/// </summary>
		public void Insert(int index, Page page)
		{
			// Inserting ahead of a broad Expression entry lets a specific page win, because
			// FindPage stops at the first match.
			List.Insert(index, page);
		}

		/// <summary>
		/// Page class remove method
		/// </summary>
		public void Remove(Page page)
		{
			// Removes only the first occurrence, compared by reference because Page does not
			// override Equals.
			List.Remove(page);
		}

		/// <summary>
		/// Page class index of method
		/// </summary>
		public int IndexOf(Page page)
		{
			return List.IndexOf(page);
		}

		/// <summary>
		/// Page class contains method
		/// </summary>
		public bool Contains(Page page)
		{
			return List.Contains(page);
		}
	}
}
