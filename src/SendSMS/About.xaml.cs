/*
 * Code-behind for the about page, which only loads its markup in its constructor.
 */
using Microsoft.Phone.Controls;
using Microsoft.Phone.Shell;
using System.Windows;
using System.Windows.Controls;

namespace SendSms
{
	public partial class About : PhoneApplicationPage
	{
		// Constructor
		public About()
		{
			this.InitializeComponent();

		}
	}
}
