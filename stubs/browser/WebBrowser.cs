// Stands in for the WebKit engine of Mono's System.Windows.Forms.WebBrowser, which Mono loads as
// mono-webkit.dll / Mono.WebKit.WebBrowser when MONO_BROWSER_ENGINE=webkit.
// The one piece in C#: Visual Basic cannot declare IWebBrowser.CreateNewWindow, whose delegate
// returns Boolean (BC31084). All the logic is in the Visual Basic class Navegador.Motor.
namespace Mono.WebKit
{
    public class WebBrowser : global::Navegador.Motor, global::Mono.WebBrowser.IWebBrowser
    {
        event global::Mono.WebBrowser.CreateNewWindowEventHandler global::Mono.WebBrowser.IWebBrowser.CreateNewWindow { add { } remove { } }
    }
}
