using System.CommandLine;
using System.Net.Http.Headers;
using System.Text;
using System.Text.Encodings.Web;
using System.Text.Json;
using System.Text.Json.Serialization;

namespace SendSms
{
    class Program
    {
        /// <summary>
        /// The main entry point of the application. 
        /// Creates a command and adds the parameters to it.
        /// Finally, it executes the command.
        /// </summary>
        private static async Task<int> Main(string[] args)
        {
            Option<string> hostname = new("--hostname", () => "127.0.0.1", "specifies the IP address of the server");
            hostname.AddAlias("-hn");
            Option<int> hostPort = new("--hostport", () => 9510, "specifies the HTTP port number of the server");
            hostPort.AddAlias("-hp");
            Option<string> user = new Option<string>("--username", () => "admin", "specifies the username");
            user.AddAlias("-u");
            Option<string> secret = new Option<string>("--password", () => "abc123", "specifies the password");
            secret.AddAlias("-p");
            Option<string> originator = new("--originator", "specifies the sender address");
            originator.AddAlias("-o");

            Argument<string> phoneNumber = new Argument<string>("phonenumber", "the recepient phone number in international format");
            Argument<string> messageText = new Argument<string>("messagetext", "the content of the SMS message");

            var rootCommand = new RootCommand("This tool makes it possible to send SMS messages from a windows command prompt using the Ozeki 10 HTTP API.");
            rootCommand.AddOption(hostname);
            rootCommand.AddOption(hostPort);
            rootCommand.AddOption(user);
            rootCommand.AddOption(secret);
            rootCommand.AddOption(originator);
            rootCommand.AddArgument(phoneNumber);
            rootCommand.AddArgument(messageText);

            rootCommand.SetHandler(async (host, port, username, password, originator, phoneNumber, messageText) =>
            {
                SendMessagePdu pdu = new SendMessagePdu()
                {
                    Username = username,
                    Password = password,
                    Originator = originator,
                    Recipient = phoneNumber,
                    MessageData = messageText
                };

                try
                {
                    Console.WriteLine(await SendSms(host, port, pdu));
                }
                catch (Exception ex)
                {
                    Console.ForegroundColor = ConsoleColor.Red;
                    Console.WriteLine(ex.Message);
                    Console.ForegroundColor = ConsoleColor.White;
                }

            },
            hostname, hostPort, user, secret, originator, phoneNumber, messageText);

            return await rootCommand.InvokeAsync(args);
        }

        /// <summary>
        /// This method sends a HTTP POST (JSON) request to an Ozeki SMS Gateway to send an SMS.
        /// After the message was sent, the response is returned.
        /// </summary>
        /// <param name="host">The IP Address of the SMS Gateway.</param>
        /// <param name="port">The HTTP API port number of the SMS Gateway.</param>
        /// <param name="pdu">The SMS to send.</param>
        /// <returns>The response that came from the SMS Gateway.</returns>
        private static async Task<string> SendSms(string host, int port, SendMessagePdu pdu)
        {
            using (var client = new HttpClient())
            {
                Uri uri = new UriBuilder("http", host, port, "/api").Uri;
                HttpContent content = new StringContent(JsonSerializer.Serialize(pdu, SendMessagePduJsonContext.Default.SendMessagePdu), Encoding.UTF8, "application/json");
                var response = await client.PostAsync(uri, content);

                using (StreamReader sr = new StreamReader(await response.Content.ReadAsStreamAsync(), Encoding.UTF8))
                {
                    return sr.ReadToEnd();
                }
            }
        }
    }

    /// <summary>
    /// Class that represents a sendmessage request.
    /// </summary>
    class SendMessagePdu
    {
        /// <summary>
        /// The action property contains the name of the action
        /// </summary>
        [JsonPropertyName("action")]
        public string Action { get => "sendmessage"; }

        /// <summary>
        /// Represents a user that can connect to the software. 
        /// Each user has a username and password pair that can be used to login to the software.
        /// </summary>
        [JsonPropertyName("username")]
        public required string Username { get; set; }

        /// <summary>
        /// The password of the user
        /// </summary>
        [JsonPropertyName("password")]
        public required string Password { get; set; }

        /// <summary>
        /// The sender address
        /// </summary>
        [JsonPropertyName("originator")]
        [JsonIgnore(Condition = JsonIgnoreCondition.WhenWritingNull)]
        public required string Originator { get; set; }

        /// <summary>
        /// The recipient address
        /// </summary>
        [JsonPropertyName("recipient")]
        public required string Recipient { get; set; }

        /// <summary>
        /// Alphanumeric values of the message to be sent.
        /// Has to be formatted in the UTF-8 standard.
        /// </summary>
        [JsonPropertyName("messagedata")]
        public required string MessageData { get; set; }
    }


    [JsonSerializable(typeof(SendMessagePdu))]
    internal partial class SendMessagePduJsonContext : JsonSerializerContext
    {
    }
}
