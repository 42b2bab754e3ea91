/*
 * Runs the SendSms program in-process, with Console output and error captured in string writers,
 * and points it at a local HttpListener that stands in for the gateway, at a port with nothing on
 * it, or at no gateway at all when an argument is missing.
 */
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Text.Json.Nodes;
using Xunit;

namespace SendSms.Tests;

/// <summary>The SendSms console sender, run through its Main with command-line arguments.</summary>
public class SendSmsTests
{
    /// <summary>
    /// Binding port 0 makes the OS pick a free loopback port, which is then released. Nothing holds
    /// it afterwards, so it is only likely to be free when the test uses it.
    /// </summary>
    static int FreePort()
    {
        var probe = new TcpListener(IPAddress.Loopback, 0);
        probe.Start();
        int port = ((IPEndPoint)probe.LocalEndpoint).Port;
        probe.Stop();
        return port;
    }

    static (int Code, string Out, string Error) Run(params string[] args)
    {
        // Main is looked up by name as a non-public static method of SendSms.Program in the
        // SendSms assembly, then awaited as Task<int>. Any other signature breaks the lookup or
        // the cast.
        MethodInfo main = Type.GetType("SendSms.Program, SendSms")!.GetMethod("Main", BindingFlags.NonPublic | BindingFlags.Static)!;
        TextWriter stdout = Console.Out, stderr = Console.Error;
        var output = new StringWriter();
        var error = new StringWriter();
        Console.SetOut(output);
        Console.SetError(error);
        try
        {
            int code = ((Task<int>)main.Invoke(null, new object[] { args })!).GetAwaiter().GetResult();
            return (code, output.ToString(), error.ToString());
        }
        finally
        {
            // This restores the real writers even when Main throws, so the output of later tests
            // isn't captured.
            Console.SetOut(stdout);
            Console.SetError(stderr);
        }
    }

    [Fact]
    public async Task PostsTheSendMessageJsonAndPrintsTheReply()
    {
        int port = FreePort();
        using var listener = new HttpListener();
        listener.Prefixes.Add($"http://127.0.0.1:{port}/");
        listener.Start();
        // The listener answers a single request on a background task. It checks that the request
        // is POST /api and replies with a fixed message_id body, which the test then expects to
        // see printed.
        Task<JsonNode?> received = Task.Run(async () =>
        {
            HttpListenerContext context = await listener.GetContextAsync();
            Assert.Equal("POST /api", context.Request.HttpMethod + " " + context.Request.Url!.AbsolutePath);
            JsonNode? pdu = JsonNode.Parse(new StreamReader(context.Request.InputStream).ReadToEnd());
            using (var writer = new StreamWriter(context.Response.OutputStream))
                writer.Write("{\"message_id\":\"7\"}");
            return pdu;
        });

        var (code, output, _) = Run("-hp", port.ToString(), "-u", "ann", "-p", "secret", "+3612345678", "Hello there");

        Assert.Equal(0, code);
        Assert.Equal("{\"message_id\":\"7\"}", output.Trim());
        JsonObject pdu = (await received)!.AsObject();
        Assert.Equal("sendmessage", (string?)pdu["action"]);
        Assert.Equal("ann", (string?)pdu["username"]);
        Assert.Equal("secret", (string?)pdu["password"]);
        Assert.Equal("+3612345678", (string?)pdu["recipient"]);
        Assert.Equal("Hello there", (string?)pdu["messagedata"]);
        // No originator option was given, so the key must be left out rather than sent empty.
        Assert.False(pdu.ContainsKey("originator"));
    }

    [Fact]
    public void AGatewayThatCantBeReachedHasItsErrorPrinted()
    {
        // Nothing listens on the fresh port, so the connection is refused. The program still exits
        // with 0 and prints an error containing "refused".
        var (code, output, _) = Run("-hp", FreePort().ToString(), "+3612345678", "Hello");

        Assert.Equal(0, code);
        Assert.Contains("refused", output);
    }

    [Fact]
    public void AMissingArgumentGivesTheParsersErrorAndTheUsage()
    {
        var (code, output, error) = Run("+3612345678");

        Assert.NotEqual(0, code);
        Assert.Contains("Required argument missing", error);
        Assert.Contains("<phonenumber> <messagetext> [options]", output);
    }
}
