#region Using statements
using System;
using System.ComponentModel;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Dradero.Web.UI.PageFramework;
using Dradero.Web.UI.PageFramework.Config;
#endregion

namespace PageTemplateSample
{
	public class _Default : PageBase
	{
		protected System.Web.UI.WebControls.Label lblContentTitle;
		
		private void Page_Load(object sender, System.EventArgs e)
		{
			// The configuration is read from disk on every request, at a path that is resolved
			// against the site root.
			PageConfig pageConfig = PageConfig.Load(Server.MapPath(PageConfig.PageConfigFilePath));

			// This is null when the request matches no configured page, and the separators are
			// then left unchanged.
			Dradero.Web.UI.PageFramework.Config.Page _page = pageConfig.FindPage(Request);

			//This is the alternate Div template.  The navigation separators
			//are replaced with pipes.
			if( _page != null && _page.TemplateName == "DivisionTemplate")
			{
				// The cast is unchecked. If no control has the ID "GeneralNavigation", the next
				// line throws.
				Controls.General.Navigation thisNavigation = (Controls.General.Navigation)this.FindControl("GeneralNavigation");
				// All three separators become pipes, and this must happen before rendering.
				thisNavigation.cLineBreak1.Text = thisNavigation.cLineBreak2.Text = thisNavigation.cLineBreak3.Text = "|";
			}

		}

		#region Web Form Designer generated code
		override protected void OnInit(EventArgs e)
		{
			//
			// CODEGEN: This call is required by the ASP.NET Web Form Designer.
			//
			InitializeComponent();
			base.OnInit(e);
		}
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{    
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
	}
}
