using System;
using System.Collections;
using System.Xml.Serialization;

namespace Dradero.Web.UI.PageFramework.Config
{
	/// <summary>
	/// PageTemplate class collection
	/// </summary>
	[XmlRoot("PageTemplates")]
	public class PageTemplateCollection:CollectionBase
	{
		/// <summary>
		/// Class collection indexer
		/// </summary>
		[XmlArrayItem("PageTemplate")]
		public PageTemplate this[int index] 
		{
			get 
			{
				// Throws ArgumentOutOfRangeException for an index outside 0..Count-1.
				return (PageTemplate)List[index];
			}
			set
			{
				List[index] = value;
			}
		}

		/// <summary>
		/// PageTemplate class add method
		/// </summary>
		public void Add(PageTemplate pageTemplate)
		{
			// Duplicates are allowed; FindTemplate returns the first template whose name matches.
			List.Add(pageTemplate);
		}
		
		/// <summary>
		/// PageTemplate class insert method
		/// </summary>
		public void Insert(int index, PageTemplate pageTemplate)
		{
			List.Insert(index, pageTemplate);
		}

		/// <summary>
		/// PageTemplate class remove method
		/// </summary>
		public void Remove(PageTemplate pageTemplate)
		{
			// Reference comparison is used, so an equal-looking separate instance is not removed.
			List.Remove(pageTemplate);
		}

		/// <summary>
		/// PageTemplate class index of method
		/// </summary>
		public int IndexOf(PageTemplate pageTemplate)
		{
			return List.IndexOf(pageTemplate);
		}

		/// <summary>
		/// PageTemplate class contains method
		/// </summary>
		public bool Contains(PageTemplate pageTemplate)
		{
			// True only for the same instance, not for a template with the same Name.
			return List.Contains(pageTemplate);
		}
	}
}
