using System;
using System.Net;
using Xunit;

namespace PageTemplateSample.Tests
{
	/// <summary>
	/// Requests the C# sample's pages from the site that the test command serves at
	/// PAGETEMPLATESAMPLE_URL.
	/// </summary>
	public class SiteTests
	{
		[Fact]
		public void DefaultPage_HasTheNavigationWithPipesBeforeItsLabel()
		{
			string html;
			using (WebClient client = new WebClient())
			{
				html = client.DownloadString(Environment.GetEnvironmentVariable("PAGETEMPLATESAMPLE_URL") + "/Default.aspx");
			}

			Assert.Matches(
				@"^\s*<a [^>]*>About Us</a>\s*\|\s*<a [^>]*>Products &amp; Services</a>\s*\|\s*" +
				@"<a [^>]*>Our Portfolio</a>\s*\|\s*<a [^>]*>Contact Us</a>\s*<span id=""lblContentTitle"">", html);
		}
	}
}
