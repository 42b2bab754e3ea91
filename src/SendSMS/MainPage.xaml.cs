/*
 * Counts down hours, minutes and seconds and, at zero, plays a sound and offers to open a
 * prefilled text message. The counters start from the stored settings when the page is
 * constructed. A one-second DispatcherTimer ticks them down in TickEvent, which also redraws the
 * display. The start and cancel buttons swap visibility so only one shows at a time. Other
 * handlers open the settings and about pages, or reset and prompt at once.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Input;
using System.Windows.Media.Animation;
using Microsoft.Phone.Controls;
using Microsoft.Phone.Tasks;
using System.Windows.Threading;
using Microsoft.Phone.Shell;
using Microsoft.Xna.Framework.Audio;
using System.IO;
using Microsoft.Xna.Framework;

namespace SendSms
{
    public partial class MainPage : PhoneApplicationPage
    {

        private DispatcherTimer timer = new DispatcherTimer();
        /// <summary>
        /// Convert.ToInt32 throws if a stored value is not a whole number; the defaults are "0", so
        /// a fresh install starts at 0:0:0.
        /// </summary>
        int Saat = Convert.ToInt32(SettingsClass.CountDownHour);
        int Dakika = Convert.ToInt32(SettingsClass.CountDownMinute);
        int Saniye = Convert.ToInt32(SettingsClass.CountDownSecond);

        public MainPage()
        {
            InitializeComponent();
            timer.Tick += new EventHandler(TickEvent);
        }


        public void StartTimer(int saat, int dakika, int saniye)
        {
            // Each tick removes one second in TickEvent, so the countdown runs on the counter
            // fields as they stand when the timer starts.
            timer.Interval = new TimeSpan(0,0,1); // 每1秒更新一次
            timer.Start();

            //幕保护
            PhoneApplicationService.Current.ApplicationIdleDetectionMode = IdleDetectionMode.Disabled;
            // Disabling both idle modes keeps the screen from locking and lets the app keep
            // running under the lock screen while the countdown runs.
            PhoneApplicationService.Current.UserIdleDetectionMode = IdleDetectionMode.Disabled;
        }

        /// <summary>
        /// Redraws the counters without changing them; button2_Click_1 calls it directly with null
        /// arguments.
        /// </summary>
        void UpdateEvent(object sender, EventArgs e)
        {
            this.txtCountDown.Text = Saat + " : " + Dakika + " : " + Saniye;
        }
        /// <summary>
        /// Borrows like a clock: a zero second takes one from the minutes and sets seconds to 59,
        /// and a zero minute takes one from the hours. For example 1:0:0 becomes 0:59:59. The alert
        /// fires on the tick after 0:0:0 is shown, so a start at 0:0:5 stops on the sixth tick.
        /// </summary>
        void TickEvent(object sender, EventArgs e) {
            if (Saniye ==0) {
                if (Dakika == 0) {
                    if (Saat == 0) {
                        timer.Stop();
                        System.IO.Stream str = TitleContainer.OpenStream("menu.wav");
                        SoundEffect effect = SoundEffect.FromStream(str);
                        str.Close();

                        // FrameworkDispatcher.Update must run before an XNA SoundEffect plays from
                        // a Silverlight app.
                        FrameworkDispatcher.Update();
                        effect.Play();
                        this.SendSMess();
                    } else {
                        Saat--;
                        Dakika = 59;
                        Saniye = 59;
                    }

                } else {
                    Dakika--;
                    Saniye = 59;
                }

            } else {
                Saniye--;
            }
            // 更新界面显示 
            this.txtCountDown.Text = Saat + " : " + Dakika + " : " + Saniye;

        }

        /// <summary>
        /// The compose task only opens the messaging screen with recipient and body filled in; the
        /// user still sends it. The buttons are reset first, so a new countdown can be started
        /// whatever the answer.
        /// </summary>
        private void SendSMess() {
            SmsComposeTask sms = new SmsComposeTask();
            sms.To = SettingsClass.MessageTo;
            sms.Body = SettingsClass.MessageBody;
            this.btnCancel.Visibility = System.Windows.Visibility.Collapsed;
            this.button1.Visibility = System.Windows.Visibility.Visible;
            if(MessageBox.Show("你要现在发送短信？","注意",MessageBoxButton.OKCancel) == MessageBoxResult.OK){
               sms.Show();
            }

        }

        private void PhoneApplicationPage_Loaded(object sender, RoutedEventArgs e) {
            this.txtCountDown.Text = SettingsClass.CountDownHour + ": " + SettingsClass.CountDownMinute + ": " + SettingsClass.CountDownSecond;
            this.txtMessageBody.Text = SettingsClass.MessageBody;
            this.txtMessageTo.Text = SettingsClass.MessageTo;
        }

        private void button1_Click(object sender, RoutedEventArgs e) {

            // Reloads the settings only after a finished countdown; after a cancel the counters
            // are still above zero, so the countdown resumes where it stopped.
            if (Saat<=0 && Dakika <=0 && Saniye <=0) {
               Saat = Convert.ToInt32(SettingsClass.CountDownHour);
               Dakika = Convert.ToInt32(SettingsClass.CountDownMinute);
               Saniye = Convert.ToInt32(SettingsClass.CountDownSecond);
            }
            this.StartTimer(Saat,Dakika,Saniye);
            this.button1.Visibility = System.Windows.Visibility.Collapsed;
            this.btnCancel.Visibility = System.Windows.Visibility.Visible;

            
        }

        private void textBlock1_Loaded(object sender, RoutedEventArgs e) {
           
        }

        private void ContentPanel_ManipulationStarted(object sender, ManipulationStartedEventArgs e) {

        }

        private void button2_Click(object sender, RoutedEventArgs e) {
            this.NavigationService.Navigate(new Uri("/SettingsPage.xaml", UriKind.RelativeOrAbsolute));
        }

        private void ApplicationBarIconButton_Click(object sender, EventArgs e) {
            this.NavigationService.Navigate(new Uri("/SettingsPage.xaml",UriKind.RelativeOrAbsolute));
        }

      

        private void ApplicationBarMenuItem_Click(object sender, EventArgs e) {

        }

        private void ApplicationBarIconButton_Click_1(object sender, EventArgs e) {
             this.NavigationService.Navigate(new Uri("/About.xaml",UriKind.RelativeOrAbsolute));
        }

        private void btnCancel_Click(object sender, RoutedEventArgs e) {
            this.btnCancel.Visibility = System.Windows.Visibility.Collapsed;
            this.button1.Visibility = System.Windows.Visibility.Visible;
            timer.Stop();
        }

        /// <summary>
        /// Stops any countdown, puts the counters back to the stored values, redraws them and goes
        /// straight to the message prompt.
        /// </summary>
        private void button2_Click_1(object sender, RoutedEventArgs e) {
            this.btnCancel.Visibility = System.Windows.Visibility.Collapsed;
            this.button1.Visibility = System.Windows.Visibility.Visible;
            timer.Stop();
            Saat = Convert.ToInt32(SettingsClass.CountDownHour);
            Dakika = Convert.ToInt32(SettingsClass.CountDownMinute);
            Saniye = Convert.ToInt32(SettingsClass.CountDownSecond);
            UpdateEvent(null,null);
            SendSMess();
               
        }




    }
}
