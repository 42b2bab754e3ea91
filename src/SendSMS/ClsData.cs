/*
 * Wraps the messaging service's HTTP endpoints. Read calls build a GET query from a base address
 * in application settings plus credentials or ids held in ClsMain, fetch the body through
 * GetJSONResponse, and deserialize it with Json.NET into the matching list or object. The two send
 * calls instead POST a form body and return the trimmed reply text unparsed. No method keeps state
 * of its own, but all except GetLoginInfo, GetBalance and GetLogoData read ClsMain values, so
 * those must be filled before they are called. Errors generally propagate to the caller, except in
 * GetLogoData and the count parse in GetSMSReportCount.
 */
using System;
using System.IO;
using System.Net;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace SendSMS
{
    /// <summary>
    /// Static helpers only; every call opens its own request, so calls are independent of one
    /// another.
    /// </summary>
    class ClsData
    {
        /// <summary>
        /// User name and password go into the query URL-encoded. The body must be a JSON array of
        /// login records, and any network or parse error is rethrown to the caller.
        /// </summary>
        public static List<ClsLogin> GetLoginInfo(string UserName, string Password)
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.Login + "?user=" + System.Web.HttpUtility.UrlEncode(UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(Password));
                List<ClsLogin> Info = JsonConvert.DeserializeObject<List<ClsLogin>>(Result);
                return Info;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Unlike the other readers, every failure here is swallowed and turned into null, so
        /// callers must check for null before using the logo data.
        /// </summary>
        public static ClsLogo GetLogoData()
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.Logo);
                ClsLogo Info = JsonConvert.DeserializeObject<ClsLogo>(Result);
                return Info;
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Returns the balance reply as raw trimmed text; parsing it is left to the caller.
        /// </summary>
        public static string GetBalance(string UserName, string Password)
        {
            try
            {
                return GetJSONResponse(Properties.Settings.Default.GetBalance + "?user=" + System.Web.HttpUtility.UrlEncode(UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(Password));
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Queries by ClsMain.UserID and ClsMain.CountryID rather than by name and password, so
        /// both must already be set, with a country chosen, before sender names can load.
        /// </summary>
        public static List<ClsSenderIDs> GetSenderIDs()
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.SenderIDs + "?userid=" + ClsMain.UserID + "&countryid=" + ClsMain.CountryID);
                List<ClsSenderIDs> Sender = JsonConvert.DeserializeObject<List<ClsSenderIDs>>(Result);
                return Sender;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        public static List<ClsCountries> GetCountries()
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.Countries + "?user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password));
                List<ClsCountries> Countries = JsonConvert.DeserializeObject<List<ClsCountries>>(Result);

                return Countries;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Built locally with no network call. The string ids "0", "1" and "2" are what the send
        /// methods later pass as the Type field.
        /// </summary>
        public static List<ClsMessageTypes> GetMessageTypes()
        {
            try
            {
                List<ClsMessageTypes> MsgType = new List<ClsMessageTypes>();
                ClsMessageTypes Msg = new ClsMessageTypes();
                Msg.Description = "Normal English SMS";
                Msg.MessageTypeID = "0";
                MsgType.Add(Msg);

                Msg = new ClsMessageTypes();
                Msg.Description = "Flash SMS";
                Msg.MessageTypeID = "1";
                MsgType.Add(Msg);

                Msg = new ClsMessageTypes();
                Msg.Description = "Other Language SMS (Unicode)";
                Msg.MessageTypeID = "2";
                MsgType.Add(Msg);

                return MsgType;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        public static List<ClsGroups> GetContactGroups()
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.ContactGroups + "?user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password));
                List<ClsGroups> Groups = JsonConvert.DeserializeObject<List<ClsGroups>>(Result);
                return Groups;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// GroupID is appended to the query as given, so it must already be in the form the service
        /// expects.
        /// </summary>
        public static List<ClsContacts> GetGroupContacts(string GroupID)
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.GroupContacts + "?user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password) + "&groupID=" + GroupID);
                List<ClsContacts> Contact = JsonConvert.DeserializeObject<List<ClsContacts>>(Result);
                return Contact;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        public static List<ClsDrafts> GetDrafts()
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.Drafts + "?user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password));
                List<ClsDrafts> Drafts = JsonConvert.DeserializeObject<List<ClsDrafts>>(Result);
                return Drafts;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        public static List<ClsInbox> GetInbox()
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.Inbox + "?user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password));
                List<ClsInbox> Inbox = JsonConvert.DeserializeObject<List<ClsInbox>>(Result);
                return Inbox;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Page and status are written as decimal integers; for example, page 2 with status 1 adds
        /// "&amp;page=2&amp;status=1" after the credentials.
        /// </summary>
        public static List<ClsSMSReport> GetSMSReport(int PageNumber, int Status)
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.SMSReport + "?user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password) + "&page=" + PageNumber + "&status="+ Status);
                List<ClsSMSReport> Reports = JsonConvert.DeserializeObject<List<ClsSMSReport>>(Result);
                return Reports;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Uses the same report address as GetSMSReport, but adds count=y and omits the page, so
        /// the reply is a single number rather than a JSON list.
        /// </summary>
        public static long GetSMSReportCount(int Status)
        {
            try
            {
                string Result = GetJSONResponse(Properties.Settings.Default.SMSReport + "?user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&password=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password) + "&status=" + Status + "&count=y");
                long Count = 0;
                try
                {
                    // A reply that is not a whole number leaves Count at 0, so 0 can mean either
                    // no records or an unreadable reply. Network errors still reach the outer
                    // catch and are rethrown.
                    Count = long.Parse(Result);
                }
                catch { }
                return Count;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// The credentials, the sender id and the message text are URL-encoded, which turns the
        /// text's Unicode characters into ASCII percent escapes before the body is ASCII-encoded.
        /// ContactGroups and MessageType are inserted as passed.
        /// </summary>
        public static string SendBulkSMS(string ContactGroups, string MessageType, string SenderID, string SMSText)
        {
            string Parameters = "user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&passwd=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password) + "&ContactGroups=" + ContactGroups + "&Type=" + MessageType + "&message=" + System.Web.HttpUtility.UrlEncode(SMSText) + "&senderid=" + System.Web.HttpUtility.UrlEncode(SenderID);
            HttpWebRequest http = (HttpWebRequest)WebRequest.Create(Properties.Settings.Default.SendBulkSMS);
            System.Text.ASCIIEncoding encoding = new System.Text.ASCIIEncoding();
            byte[] data = encoding.GetBytes(Parameters);
            http.Method = "POST";
            http.ContentType = "application/x-www-form-urlencoded";
            // ContentLength is set to the exact byte count before the request stream is opened,
            // and the write below must send exactly that many bytes.
            http.ContentLength = data.Length;

            Stream reqStream = http.GetRequestStream();
            reqStream.Write(data, 0, data.Length);
            // The request stream is closed before GetResponse so the whole form body has been
            // handed over when the reply is requested.
            reqStream.Close();

            WebResponse myResponse = http.GetResponse();
            // The same variable is reused to hold the response stream, so the later Close and
            // Dispose act on the reply stream.
            reqStream = myResponse.GetResponseStream();

            StreamReader reader = new StreamReader(reqStream);

            // Leading and trailing whitespace, including trailing line breaks, is removed before
            // the reply is returned to the caller.
            string Result = reader.ReadToEnd().Trim();
            reader.Close();
            reader.Dispose();

            reqStream.Close();
            reqStream.Dispose();

            return Result;
        }

        /// <summary>
        /// Same POST sequence as SendBulkSMS, but to the single-send address and with a
        /// mobilenumber field; MobileNumbers is URL-encoded too.
        /// </summary>
        public static string SendSMS(string MobileNumbers, string MessageType, string SenderID, string SMSText)
        {
            string Parameters = "user=" + System.Web.HttpUtility.UrlEncode(ClsMain.UserName) + "&passwd=" + System.Web.HttpUtility.UrlEncode(ClsMain.Password) + "&mobilenumber=" + System.Web.HttpUtility.UrlEncode(MobileNumbers) + "&Type=" + MessageType + "&message=" + System.Web.HttpUtility.UrlEncode(SMSText) + "&senderid=" + System.Web.HttpUtility.UrlEncode(SenderID);
            HttpWebRequest http = (HttpWebRequest)WebRequest.Create(Properties.Settings.Default.SendSMS);
            System.Text.ASCIIEncoding encoding = new System.Text.ASCIIEncoding();
            byte[] data = encoding.GetBytes(Parameters);
            http.Method = "POST";
            http.ContentType = "application/x-www-form-urlencoded";
            http.ContentLength = data.Length;

            Stream reqStream = http.GetRequestStream();
            reqStream.Write(data, 0, data.Length);
            reqStream.Close();

            WebResponse myResponse = http.GetResponse();
            reqStream = myResponse.GetResponseStream();

            StreamReader reader = new StreamReader(reqStream);

            string Result = reader.ReadToEnd().Trim();
            reader.Close();
            reader.Dispose();

            reqStream.Close();
            reqStream.Dispose();

            return Result;
        }

        /// <summary>
        /// Plain GET used by every reader above. Any exception from GetResponse or from reading the
        /// stream propagates, and the trimmed body is returned for deserialization.
        /// </summary>
        public static string GetJSONResponse(string WebPath)
        {
            HttpWebRequest http = (HttpWebRequest)WebRequest.Create(WebPath);
            WebResponse myResponse = http.GetResponse();
            Stream reqStream = myResponse.GetResponseStream();

            StreamReader reader = new StreamReader(reqStream);
            string Result = reader.ReadToEnd().Trim();
            reader.Close();
            reader.Dispose();

            reqStream.Close();
            reqStream.Dispose();
            return Result;
        }
    }
}
