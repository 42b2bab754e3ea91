// Stand-in for the Ozeki SMS gateway's HTTP API, which can't be had here; the SendSms console
// sender (src/SendSMS/Program.cs) posts to it. POST /api takes the sendmessage JSON, checks the
// username and password against its own account, refuses a request that is no sendmessage or
// lacks a recipient or text, keeps and prints each accepted message and answers with its id.
// Start: dotnet run --project stubs/Ozeki [port] [username] [password]   (9510 admin abc123)
using System.Net;
using System.Text;
using System.Text.Encodings.Web;
using System.Text.Json;
using System.Text.Json.Nodes;

string port = args.Length > 0 ? args[0] : "9510";
string username = args.Length > 1 ? args[1] : "admin";
string password = args.Length > 2 ? args[2] : "abc123";
var messages = new List<string>();
var plain = new JsonSerializerOptions { Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping };

var listener = new HttpListener();
listener.Prefixes.Add($"http://127.0.0.1:{port}/");
listener.Start();
Console.WriteLine($"Ozeki SMS gateway stand-in on 127.0.0.1:{port}, account {username}");
while (true)
{
    HttpListenerContext context = listener.GetContext();
    JsonObject reply;
    try
    {
        reply = Answer(context.Request);
    }
    catch (Exception ex) when (ex is JsonException or InvalidOperationException)
    {
        reply = Refuse(400, "the request is no sendmessage JSON");
    }
    context.Response.StatusCode = (int)reply["http_code"]!;
    Console.WriteLine(reply.ToJsonString(plain));
    byte[] body = Encoding.UTF8.GetBytes(reply.ToJsonString(plain));
    context.Response.ContentType = "application/json";
    context.Response.OutputStream.Write(body);
    context.Response.Close();
}

JsonObject Answer(HttpListenerRequest request)
{
    if (request.HttpMethod != "POST" || request.Url!.AbsolutePath != "/api")
        return Refuse(404, "only POST /api is served");
    JsonNode? pdu = JsonNode.Parse(new StreamReader(request.InputStream, Encoding.UTF8).ReadToEnd());
    string? Field(string name) => pdu?[name]?.GetValue<string>();
    if (Field("username") != username || Field("password") != password)
        return Refuse(401, "wrong username or password");
    if (Field("action") != "sendmessage")
        return Refuse(400, $"unknown action '{Field("action")}'");
    if (string.IsNullOrEmpty(Field("recipient")) || string.IsNullOrEmpty(Field("messagedata")))
        return Refuse(400, "recipient and messagedata are required");
    messages.Add(Field("messagedata")!);
    Console.WriteLine($"Message {messages.Count} from {Field("originator") ?? "(no originator)"} to {Field("recipient")}: {Field("messagedata")}");
    return new JsonObject
    {
        ["http_code"] = 200,
        ["status"] = "accepted",
        ["message_id"] = messages.Count.ToString(),
        ["recipient"] = Field("recipient"),
    };
}

JsonObject Refuse(int code, string reason) =>
    new() { ["http_code"] = code, ["status"] = "refused", ["reason"] = reason };
