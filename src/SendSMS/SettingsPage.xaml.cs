/*
 * Lets the user edit the countdown and message settings. The fields are filled from SettingsClass
 * once, when button2 first loads. button1 opens the phone-number picker, whose result fills the
 * recipient box. LostFocus handlers hold each time box to whole numbers from 0 to 59. button2
 * stores all five texts as typed, saves them and returns to the main page.
 */
using Microsoft.Phone.Controls;
using System;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Phone.Tasks;

namespace SendSms
{
	public partial class SettingsPage : PhoneApplicationPage
	{
		// 构造函数
		public SettingsPage()
		{
			this.InitializeComponent();
		}

        private void button1_Click(object sender, RoutedEventArgs e) {
            PhoneNumberChooserTask phoneNumberChooserTask = new PhoneNumberChooserTask();

            phoneNumberChooserTask.Show();

            phoneNumberChooserTask.Completed +=
                new EventHandler<PhoneNumberResult>(phoneNumberChooserTask_Completed);
        }

        /// <summary>
        /// Only an OK result carries a number; a cancelled picker leaves the box unchanged.
        /// </summary>
        private void phoneNumberChooserTask_Completed(object sender, PhoneNumberResult e) {
            if (e.TaskResult == TaskResult.OK) {
                txtMessageTo.Text = e.PhoneNumber;
            }
        }

        private void button2_Click(object sender, RoutedEventArgs e) {
            // Texts are stored without parsing; MainPage converts them to integers when it is
            // created.
            SettingsClass.CountDownMinute = txtCountdownMM.Text;
            SettingsClass.CountDownHour = txtCountDownHH.Text;
            SettingsClass.CountDownSecond = txtCountDown.Text;
            SettingsClass.MessageBody = txtMessageBody.Text;
            SettingsClass.MessageTo = txtMessageTo.Text;
            SettingsClass.Save();

            MessageBox.Show("您需要重新启动应用程序才能生效");
            this.NavigationService.Navigate(new Uri("/MainPage.xaml",UriKind.RelativeOrAbsolute));
        }

        /// <summary>
        /// Fills the fields from storage the first time the button loads, so the page shows the last
        /// saved values; coming back from the contact picker keeps the picked number and the edits.
        /// </summary>
        private void button2_Loaded(object sender, RoutedEventArgs e) {
            button2.Loaded -= button2_Loaded;
            txtCountDownHH.Text = SettingsClass.CountDownHour;
            txtCountdownMM.Text = SettingsClass.CountDownMinute;
            txtCountDown.Text = SettingsClass.CountDownSecond;
            txtMessageBody.Text = SettingsClass.MessageBody;
            txtMessageTo.Text = SettingsClass.MessageTo;
        }

        private void txtCountDown_LostFocus(object sender, RoutedEventArgs e) {
            try {
                // Convert.ToInt32 throws for empty, non-numeric or overflowing text, and the catch
                // handles that like a value outside 0 to 59. For example "75" fails the range test
                // and "abc" lands in the catch. Either way the box gets focus back.
                if (Convert.ToInt32(txtCountDown.Text) < 0 || Convert.ToInt32(txtCountDown.Text) > 59) {
                    MessageBox.Show("请输入0-60之间的数字 ", "错误", MessageBoxButton.OK);
                    txtCountDown.Focus();
                }
            } catch (Exception) {

                MessageBox.Show("请输入0-60之间的数字 ", "错误", MessageBoxButton.OK);
                txtCountDown.Focus();
            }
        }

        private void txtCountdownMM_LostFocus(object sender, RoutedEventArgs e) {
            try {
                // Same check as the seconds box, applied to minutes.
                if (Convert.ToInt32(txtCountdownMM.Text) < 0 || Convert.ToInt32(txtCountdownMM.Text) > 59) {
                    MessageBox.Show("请输入0-60之间的数字 ", "错误", MessageBoxButton.OK);
                    txtCountdownMM.Focus();
                }
            } catch (Exception) {

                MessageBox.Show("请输入0-60之间的数字 ", "错误", MessageBoxButton.OK);
                txtCountdownMM.Focus();
            }
        }

        private void txtCountDownHH_LostFocus(object sender, RoutedEventArgs e) {
            try {
                // Hours are held to the same 0 to 59 range as minutes and seconds.
                if (Convert.ToInt32(txtCountDownHH.Text) < 0 || Convert.ToInt32(txtCountDownHH.Text) > 59) {
                    MessageBox.Show("请输入0-60之间的数字 ", "错误", MessageBoxButton.OK);
                    txtCountDownHH.Focus();
                }
            } catch (Exception) {

                MessageBox.Show("请输入0-60之间的数字 ", "错误", MessageBoxButton.OK);
                txtCountDownHH.Focus();
            }
        }

    }
}
