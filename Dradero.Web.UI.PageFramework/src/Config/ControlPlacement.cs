namespace Dradero.Web.UI.PageFramework.Config
{
	/// <summary>
	/// Control placement enumeration
	/// </summary>
	public enum ControlPlacement
	{
		/// <summary>
		/// Render control before page content
		/// </summary>
		BeforeContent,

		/// <summary>
		/// Render control after page content
		/// </summary>
		AfterContent
	}
}
