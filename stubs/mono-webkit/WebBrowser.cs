// Stand-in for a browser engine: a renderer is not rebuilt here. Mono's WebBrowser control has no
// engine on these machines; with MONO_BROWSER_ENGINE=webkit it loads "mono-webkit" and creates
// Mono.WebKit.WebBrowser, this class. It draws nothing and runs no script: it takes the page's
// HTML and answers as a finished load, later, from the program's message loop (a Reload at once,
// see Finish), and writes each script call it is handed to standard output, one line each. It is
// C# because Visual Basic can't implement IWebBrowser (BC31084: the CreateNewWindow event's
// delegate returns a value).
using System;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Threading;
using Mono.WebBrowser;
using Mono.WebBrowser.DOM;

namespace Mono.WebKit
{
    public class WebBrowser : IWebBrowser
    {
        readonly IDocument document;
        readonly IWindow window;
        readonly INavigation navigation;
        bool initialized;

        public WebBrowser()
        {
            document = (IDocument)new Dom(typeof(IDocument), this).GetTransparentProxy();
            window = (IWindow)new Dom(typeof(IWindow), this).GetTransparentProxy();
            navigation = (INavigation)new Dom(typeof(INavigation), this).GetTransparentProxy();
        }

        public bool Load(IntPtr handle, int width, int height) { return initialized = true; }
        public void Shutdown() { }
        public void FocusIn(FocusOption focus) { }
        public void FocusOut() { }
        public void Activate() { }
        public void Deactivate() { }
        public void Resize(int width, int height) { }
        public void Render(byte[] data) { Finish(true); }
        public void Render(string html) { Finish(true); }
        public void Render(string html, string uri, string contentType) { Finish(true); }
        public void ExecuteScript(string script) { Console.WriteLine(script); }

        public bool Initialized { get { return initialized; } }
        public IWindow Window { get { return window; } }
        public IDocument Document { get { return document; } }
        public bool Offline { get; set; }
        public INavigation Navigation { get { return navigation; } }

        // A new page is answered as loaded from the message loop, after the code that set it. A
        // Reload is answered at once: Mono's Form reloads its browsers whenever a modal dialog
        // disables or enables it, and the code after the dialog calls the page straight away.
        internal void Finish(bool later)
        {
            SynchronizationContext context = SynchronizationContext.Current;
            SendOrPostCallback done = delegate {
                LoadFinishedEventHandler handler = LoadFinished;
                if (handler != null) handler(this, new LoadFinishedEventArgs("about:blank"));
            };
            if (later && context != null) context.Post(done, null); else done(null);
        }

        public event NodeEventHandler KeyDown, KeyPress, KeyUp, MouseClick, MouseDoubleClick,
            MouseDown, MouseEnter, MouseLeave, MouseMove, MouseUp;
        public event EventHandler Focus;
        public event CreateNewWindowEventHandler CreateNewWindow;
        public event AlertEventHandler Alert;
        public event LoadStartedEventHandler LoadStarted;
        public event LoadCommitedEventHandler LoadCommited;
        public event ProgressChangedEventHandler ProgressChanged;
        public event LoadFinishedEventHandler LoadFinished;
        public event StatusChangedEventHandler StatusChanged;
        public event SecurityChangedEventHandler SecurityChanged;
        public event ContextMenuEventHandler ContextMenuShown;
        public event NavigationRequestedEventHandler NavigationRequested;
    }

    // Answers every member of a DOM interface with its type's default, but for the few that a
    // page load and a script call go through.
    class Dom : RealProxy, IRemotingTypeInfo
    {
        readonly WebBrowser browser;

        public Dom(Type type, WebBrowser browser) : base(type) { this.browser = browser; }

        public string TypeName { get; set; }
        public bool CanCastTo(Type type, object o) { return true; }

        public override IMessage Invoke(IMessage message)
        {
            IMethodCallMessage call = (IMethodCallMessage)message;
            Type type = ((System.Reflection.MethodInfo)call.MethodBase).ReturnType;
            object result = type.IsValueType && type != typeof(void) ? Activator.CreateInstance(type) : null;
            switch (call.MethodName)
            {
                case "get_DocumentElement":
                    result = new Dom(typeof(IElement), browser).GetTransparentProxy();
                    break;
                case "set_OuterHTML":
                    browser.Finish(true);
                    break;
                case "Reload":
                    browser.Finish(false);
                    break;
                case "InvokeScript":
                    // Mono's WebBrowser hands  eval ('name(arg1,arg2)');  the call is written.
                    string script = (string)call.InArgs[0];
                    int start = script.IndexOf('\''), end = script.LastIndexOf('\'');
                    Console.WriteLine(end > start ? script.Substring(start + 1, end - start - 1) : script);
                    break;
            }
            return new ReturnMessage(result, null, 0, call.LogicalCallContext, call);
        }
    }
}
