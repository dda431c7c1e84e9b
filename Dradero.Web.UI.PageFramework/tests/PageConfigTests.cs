/*
 * Checks how PageConfig reads Page.config XML, writes it back out, and looks up pages and
 * templates. Configs come either from an XML string written to a temporary file and loaded, or
 * from a new PageConfig filled in code. Each test builds its own config, so the tests share no
 * state and can run in any order.
 */
using System.IO;
using Dradero.Web.UI.PageFramework.Config;
using Xunit;

namespace Dradero.Web.UI.PageFramework.Tests
{
	/// <summary>
	/// Tests of the rules of PageConfig: reading and writing Page.config, and finding pages and
	/// templates in it.
	/// </summary>
	public class PageConfigTests
	{
		/// <summary>
		/// One template is flagged default and has two controls, and the two pages are found one by
		/// path and one by expression. The header leaves ControlPlacement out, so the load test can
		/// check that it reads back as BeforeContent.
		/// </summary>
		private const string SmallPageConfig =
			"<PageConfig><PageTemplates>" +
			"<PageTemplate Name=\"Main\" IsDefault=\"true\"><Controls>" +
			"<Control Path=\"~/Header.ascx\" UniqueName=\"Header\" />" +
			"<Control Path=\"~/Footer.ascx\" ControlPlacement=\"AfterContent\" />" +
			"</Controls></PageTemplate>" +
			"<PageTemplate Name=\"Division\" />" +
			"</PageTemplates><Pages>" +
			"<Page Path=\"~/Default.aspx\" TemplateName=\"Division\" />" +
			"<Page Expression=\"^~/ADMIN/\" TemplateName=\"Main\" />" +
			"</Pages></PageConfig>";

		/// <summary>
		/// PageConfig.Load takes a path, so the text goes through a temporary file, and the finally
		/// block deletes that file even when Load throws.
		/// </summary>
		private static PageConfig LoadText(string text)
		{
			string path = Path.GetTempFileName();
			File.WriteAllText(path, text);
			try
			{
				return PageConfig.Load(path);
			}
			finally
			{
				File.Delete(path);
			}
		}

		/// <summary>
		/// Pages are added in the given order, and the FindPage tests rely on that order.
		/// </summary>
		private static PageConfig WithPages(params Config.Page[] pages)
		{
			PageConfig config = new PageConfig();
			foreach (Config.Page page in pages)
			{
				config.Pages.Add(page);
			}
			return config;
		}

		private static PageConfig WithTemplates(params PageTemplate[] templates)
		{
			PageConfig config = new PageConfig();
			foreach (PageTemplate template in templates)
			{
				config.PageTemplates.Add(template);
			}
			return config;
		}

		[Fact]
		public void Load_ReadsTemplatesTheirControlsAndPages()
		{
			PageConfig config = LoadText(SmallPageConfig);

			Assert.Equal(2, config.PageTemplates.Count);
			PageTemplate main = config.PageTemplates[0];
			Assert.Equal("Main", main.Name);
			Assert.True(main.IsDefault);
			Assert.False(config.PageTemplates[1].IsDefault);
			Assert.Empty(config.PageTemplates[1].Controls);

			Control header = (Control)main.Controls[0];
			Assert.Equal("~/Header.ascx", header.Path);
			Assert.Equal("Header", header.UniqueName);
			Assert.Equal(ControlPlacement.BeforeContent, header.ControlPlacement);
			Control footer = (Control)main.Controls[1];
			Assert.Null(footer.UniqueName);
			Assert.Equal(ControlPlacement.AfterContent, footer.ControlPlacement);

			Assert.Equal(2, config.Pages.Count);
			Assert.Equal("~/Default.aspx", config.Pages[0].Path);
			Assert.Equal("Division", config.Pages[0].TemplateName);
			Assert.Null(config.Pages[1].Path);
			Assert.Equal("^~/ADMIN/", config.Pages[1].Expression);
		}

		[Fact]
		public void SaveAndToString_GiveBackWhatLoadReads()
		{
			PageConfig config = LoadText(SmallPageConfig);
			string saved = Path.GetTempFileName();
			try
			{
				config.Save(saved);
				// The saved and reloaded configs are compared by their ToString text, so this
				// check covers only what ToString writes out.
				Assert.Equal(config.ToString(), PageConfig.Load(saved).ToString());
			}
			finally
			{
				File.Delete(saved);
			}

			// Loading the ToString text again shows that ToString gives XML that Load accepts. The
			// check after it makes sure a placement other than the default survives that round
			// trip.
			PageConfig again = LoadText(config.ToString());
			Assert.Equal(config.ToString(), again.ToString());
			Assert.Equal(ControlPlacement.AfterContent, ((Control)again.PageTemplates[0].Controls[1]).ControlPlacement);
		}

		[Fact]
		public void FindPage_MatchesPathIgnoringCaseAndSpacesThenExpressionsInOrder()
		{
			// The stored path has spaces and lower case and the lookup has neither, so a match
			// shows that FindPage trims the path and ignores case.
			Config.Page byPath = new Config.Page { Path = " ~/default.aspx ", TemplateName = "A" };
			Config.Page byExpression = new Config.Page { Expression = "^~/ADMIN/", TemplateName = "B" };
			Config.Page broader = new Config.Page { Expression = "ASPX$", TemplateName = "C" };
			PageConfig config = WithPages(byPath, byExpression, broader);

			Assert.Same(byPath, config.FindPage("~/DEFAULT.ASPX"));
			Assert.Same(byExpression, config.FindPage("~/ADMIN/USERS.ASPX"));
			// ~/OTHER.ASPX misses the first two entries and ends in ASPX, so the broader
			// expression takes it. ~/OTHER.HTM matches nothing and gives null.
			Assert.Same(broader, config.FindPage("~/OTHER.ASPX"));
			Assert.Null(config.FindPage("~/OTHER.HTM"));
		}

		[Fact]
		public void FindPage_FirstMatchWins()
		{
			Config.Page first = new Config.Page { Expression = "^~/DEFAULT", TemplateName = "A" };
			Config.Page second = new Config.Page { Path = "~/Default.aspx", TemplateName = "B" };

			// The expression entry comes first and matches, so it wins over the exact path entry
			// listed after it. FindPage does not rank paths above expressions.
			Assert.Same(first, WithPages(first, second).FindPage("~/DEFAULT.ASPX"));
		}

		[Fact]
		public void FindTemplate_IgnoresCase()
		{
			PageTemplate main = new PageTemplate { Name = "MainTemplate" };
			PageTemplate division = new PageTemplate { Name = "DivisionTemplate" };
			PageConfig config = WithTemplates(main, division);

			Assert.Same(division, config.FindTemplate("divisiontemplate"));
			Assert.Null(config.FindTemplate("Other"));
		}

		[Fact]
		public void FindDefaultTemplate_LastFlaggedWinsAndNoneFlaggedGivesNull()
		{
			PageTemplate first = new PageTemplate { Name = "First", IsDefault = true };
			PageTemplate plain = new PageTemplate { Name = "Plain" };
			PageTemplate last = new PageTemplate { Name = "Last", IsDefault = true };

			// Two templates are flagged, and the later one is returned.
			Assert.Same(last, WithTemplates(first, plain, last).FindDefaultTemplate());
			Assert.Null(WithTemplates(plain).FindDefaultTemplate());
		}
	}
}
