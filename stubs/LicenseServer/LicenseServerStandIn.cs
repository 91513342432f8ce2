// Stand-in for the licence server, which cannot be had here: a small HTTP listener on loopback
// that refuses every request it gets (403, with a short body).
using System;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;

/// <summary>
/// Serves requests through a callback chain: each callback re-arms BeginGetContext before
/// answering, and an EndGetContext that throws ends the chain.
/// </summary>
public static class LicenseServerStandIn
{
    public static void Main(string[] args)
    {
        string prefix = args.Length > 0 ? args[0] : "http://127.0.0.1:8642/";
        Start(prefix);
        Console.WriteLine("Refusing licence requests at " + prefix);
        Thread.Sleep(Timeout.Infinite);
    }

    public static HttpListener Start(string prefix)
    {
        HttpListener listener = new HttpListener();
        listener.Prefixes.Add(prefix);
        listener.Start();
        listener.BeginGetContext(OnRequest, listener);
        return listener;
    }

    private static void OnRequest(IAsyncResult result)
    {
        HttpListener listener = (HttpListener)result.AsyncState;
        HttpListenerContext context;
        try
        {
            context = listener.EndGetContext(result);
        }
        catch (Exception)
        {
            return;
        }
        listener.BeginGetContext(OnRequest, listener);

        new StreamReader(context.Request.InputStream).ReadToEnd();
        byte[] body = Encoding.UTF8.GetBytes("Request refused");
        context.Response.StatusCode = 403;
        context.Response.OutputStream.Write(body, 0, body.Length);
        context.Response.Close();
    }
}
