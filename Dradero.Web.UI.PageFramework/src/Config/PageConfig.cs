using System;
using System.Xml;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Serialization;
using System.Web;

namespace Dradero.Web.UI.PageFramework.Config
{
	/// <summary>
	/// Xml Seriailizable object class for page.config 
	/// configuration files.
	/// </summary>
	[XmlRoot]
	public class PageConfig
	{
		//--Constants--

		/// <summary>
		/// Application relative (~) path to system configuration file 
		/// </summary>
		[XmlIgnore]
		public const string PageConfigFileName = "Page.config";

		/// <summary>
		/// Cache key to used when caching in the system configuration 
		/// in ASP.NET cache.
		/// </summary>
		[XmlIgnore]
		public const string PageConfigCacheKey = "__PAGECONFIG";


		//--Members--

		/// <summary>
		/// Public list of page template objects
		/// </summary>
		[XmlArray,XmlArrayItem("PageTemplate",typeof(PageTemplate))]
		public PageTemplateCollection PageTemplates;
		
		/// <summary>
		/// Public list of pages
		/// </summary>
		[XmlArray,XmlArrayItem("Page",typeof(Page))]
		public PageCollection Pages;

		/// <summary>
		/// Application relative path to page.config file.
		/// </summary>
		[XmlIgnore]
		public static string PageConfigFilePath
		{
			get
			{
				// Always yields "~/Page.config", so the file is expected in the application root.
				return string.Format("~/{0}",PageConfigFileName);
			}
		}

		//--Methods--

		/// <summary>
		/// Constructor
		/// </summary>
		public PageConfig()
		{
			// Both lists start empty so a file that omits either element still gives non-null
			// collections.
			PageTemplates = new PageTemplateCollection();
			Pages = new PageCollection();
		}

		/// <summary>
		/// Gets the Page class instance for the specified application relative
		/// page path.
		/// </summary>
		public Page FindPage(string pagePath)
		{
			Page page = null;

			foreach (Page p in Pages)
			{
				if (p.Path != null)
				{
					// An exact Path match ignores case and surrounding spaces. Path wins over
					// Expression, so an entry with both never uses its pattern.
					if (p.Path.Trim().ToUpper().Equals(pagePath.Trim().ToUpper()))
					{
						page = p;
						break;
					}
				}
				else
				{
					if (p.Expression != null)
					{
						// The pattern is unanchored, so "ADMIN" matches "~/ADMIN/X.ASPX" and also
						// "~/NOTADMIN.ASPX"; add ^ and $ to limit it.
						if (Regex.IsMatch(pagePath,p.Expression,RegexOptions.IgnoreCase))
						{
							page = p;
							break;
						}
					}
				}
			}

			return page;
		}

		/// <summary>
		/// Gets the Page class instance for the specified HttpRequest.
		/// </summary>
		public Page FindPage(HttpRequest request)
		{
			string appPath = request.ApplicationPath.TrimEnd('/');
			// Example: ApplicationPath "/shop", Path "/shop/Cart.aspx" gives "~/CART.ASPX". For a
			// root app "/" trims to "", so no characters are cut.
			return FindPage(("~" + request.Path.Substring(appPath.Length)).ToUpper());
		}

		/// <summary>
		/// Gets the PageTemplate class instance for the specified 
		/// template name.
		/// </summary>
		public PageTemplate FindTemplate(string templateName)
		{
			PageTemplate template = null;

			foreach (PageTemplate t in PageTemplates)
			{
				// A template with no Name attribute throws NullReferenceException here.
				if (t.Name.Trim().ToUpper().Equals(templateName.Trim().ToUpper()))
				{
					template = t;
					break;
				}
			}

			return template;
		}

		/// <summary>
		/// Gets the PageTemplate class instance that is flagged at default.
		/// </summary>
		public PageTemplate FindDefaultTemplate()
		{
			PageTemplate template = null;

			foreach (PageTemplate t in PageTemplates)
			{
				// No break: when several templates are flagged, the last one in the file wins.
				// With none flagged the result is null.
				if (t.IsDefault)
				{
					template = t;
				}
			}

			return template;
		}

		/// <summary>
		/// Saves the current instance to the specified physical file system 
		/// location.
		/// </summary>
		/// <param name="configFilePath">Physical path to where the 
		/// serialized confguration will be saved</param>
		public void Save(string configFilePath)
		{
			//serialize config object
			XmlSerializer serializer = new XmlSerializer(typeof(PageConfig));

			//sset up xmlwriter for file based serialization output
			XmlTextWriter writer = new XmlTextWriter(configFilePath,System.Text.Encoding.UTF8);
			// Formatting only affects readability; the deserializer accepts either layout.
			writer.Formatting = Formatting.Indented;

			//serialize
			try
			{
				serializer.Serialize(writer,this);
				writer.Flush();
			}
			finally
			{
				writer.Close();
			}
		}


		/// <summary>
		/// Stream serializes the instance to a UTF-8 decoded string.
		/// </summary>
		/// <returns>The serialized object as a string.</returns>
		public override string ToString()
		{
			//serialize config object
			XmlSerializer serializer = new XmlSerializer(typeof(PageConfig));

			//set up memory stream for string serializer output
			MemoryStream stream = new MemoryStream();

			//serialize
			serializer.Serialize(stream,this);
			// The byte array may begin with a UTF-8 byte order mark, which then appears as a
			// leading character in the string.
			return Encoding.UTF8.GetString(stream.ToArray());
		}


		/// <summary>
		/// Loads the configuration file and returns a PageConfig class
		/// instance.
		/// </summary>
		/// <param name="configFilePath">Physical file location to the
		/// serialized configuration file.</param>
		/// <returns>PageConfig instance</returns>
		public static PageConfig Load(string configFilePath)
		{

			//set up reader for serializer
			XmlTextReader reader = new XmlTextReader(configFilePath);
			// External entities and DTD references in the file are not fetched.
			reader.XmlResolver = null;
			XmlSerializer serializer = new XmlSerializer(typeof(PageConfig));

			//call deserialize and cast returned object
			PageConfig config;
			try
			{
				config = (PageConfig)serializer.Deserialize(reader);
			}
			finally
			{
				//close reader
				reader.Close();
			}

			//return config class
			return config;
		}
	}
}
