#region using statements

using System;
using Dradero.Web.UI.PageFramework.Config;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

#endregion

namespace PageTemplateSample.Controls.General
{
	/// <summary>
	/// User control holding the navigation links; the page that hosts it can change the separators
	/// between them.
	/// </summary>
	public class Navigation : UserControl
	{
		public System.Web.UI.WebControls.HyperLink lnkAboutUs;
		public System.Web.UI.WebControls.HyperLink lnkProductsServices;
		public System.Web.UI.WebControls.HyperLink lnkOurPortfolio;
		public System.Web.UI.WebControls.HyperLink lnkContactUs;

		#region Cross Page Fields
		/// <summary>
		/// Public so the hosting page can set the separator text. With no text set, the links
		/// render with no separator between them.
		/// </summary>
		public Literal cLineBreak1 = new Literal();
		public Literal cLineBreak2 = new Literal();
		public Literal cLineBreak3 = new Literal();
		#endregion

		#region Page Events
		private void Page_Load(object sender, System.EventArgs e)
		{		
		}
		protected override void OnInit(EventArgs e)
		{
			//
			// CODEGEN: This call is required by the ASP.NET Web Form Designer.
			//
			InitializeComponent();
			// Load is wired before the base call so that Page_Load is attached when the base
			// raises Init.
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
