using System;
using System.IO;
using System.Web;
using System.Web.Caching;
using System.Web.UI;
using Dradero.Web.UI.PageFramework.Config;

namespace Dradero.Web.UI.PageFramework
{
	/// <summary>
	/// Base page that surrounds its content with the template
	/// controls configured in the page configuration file.
	/// </summary>
	public class PageBase : System.Web.UI.Page
	{
		public PageBase()
		{
		}

		protected override void OnInit(EventArgs e)
		{
			// Checked on every request; when the file is absent the page renders with no template
			// controls.
			string configFilePath = Server.MapPath(PageConfig.PageConfigFilePath);

			//get system configuration instance
			if (File.Exists(configFilePath))
			{
				PageConfig config = (PageConfig)Cache[PageConfig.PageConfigCacheKey];

				//create cache depedency on config file if it does not exist in cache
				if (config == null)
				{
					// The dependency evicts the cached config when Page.config changes, so the
					// next request reloads it.
					CacheDependency dependency = new CacheDependency(configFilePath);
					config = PageConfig.Load(configFilePath);
					Cache.Insert(PageConfig.PageConfigCacheKey, config, dependency);
				}
				
				//find Page instance
				Config.Page page = config.FindPage(Request);
				// A listed page without TemplateName gets the default template. One with an unknown
				// TemplateName yields null and reaches the exception below, rather than falling back
				// to the default.
				PageTemplate template = (page == null || page.TemplateName == null ? config.FindDefaultTemplate() : config.FindTemplate(page.TemplateName));

				if (template != null)
				{
					System.Web.UI.Control ctrl = null;
					int insertIndex = 0;
					
					#region Loading controls before content.
					for (int i = 0; i < template.Controls.Count; i++)
					{
						if (((Config.Control)template.Controls[i]).ControlPlacement == ControlPlacement.BeforeContent)
						{
							ctrl = Page.LoadControl(((Config.Control)template.Controls[i]).Path);

							if (((Config.Control)template.Controls[i]).UniqueName != null && ((Config.Control)template.Controls[i]).UniqueName != string.Empty)
							{
								ctrl.ID = ((Config.Control)template.Controls[i]).UniqueName;
							}

							// The running index keeps before-content controls in file order ahead
							// of the page's own controls.
							Controls.AddAt(insertIndex++,ctrl);
						}
					}
					#endregion
					
					// Called between the two groups so before-controls exist during the page's
					// Init while after-controls are appended last.
					base.OnInit (e);

					#region Loading controls after content.
					foreach(Config.Control c in template.Controls)
					{
						if (c.ControlPlacement == ControlPlacement.AfterContent)
						{
							ctrl = Page.LoadControl(c.Path);

							// An empty UniqueName leaves the ID to ASP.NET auto-generation.
							if (c.UniqueName != null && c.UniqueName != string.Empty)
							{
								ctrl.ID = c.UniqueName;
							}

							Controls.Add(ctrl);
						}
					}
					#endregion
				}
				else
				{
					if (page != null)
					{
						// Fails the request to surface a misconfigured Page entry; note
						// base.OnInit is never reached on this path.
						throw new Exception(string.Format("Invalid TemplateName for Page \"{0}\".  There is no template named \"{1}\".",page.Path,page.TemplateName));
					}
					else
					{
						base.OnInit (e);
						return;
					}
				}
			}
			else
			{
				base.OnInit (e);
				return;
			}
		}
	}
}
