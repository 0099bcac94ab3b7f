// Stand-in for the IDE's text buffer (IVsTextLines) the example opens the report on: it keeps the text;
// calls it does not handle succeed with S_OK.
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using Microsoft.VisualStudio.TextManager.Interop;

/// <summary>
/// Answers every call made on a transparent proxy of the given interface. It hands the method name
/// and a copy of the arguments to Call, then returns the filled copy as the out and ref values.
/// </summary>
class HostObject : RealProxy
{
    public HostObject(Type type) : base(type) { }

    public override IMessage Invoke(IMessage msg)
    {
        IMethodCallMessage call = (IMethodCallMessage)msg;
        // Call writes out parameters into this copy, and passing it to the ReturnMessage is how
        // those values reach the caller.
        object[] args = (object[])call.Args.Clone();
        object result = Call(call.MethodName, args);
        Type type = ((MethodInfo)call.MethodBase).ReturnType;
        // When Call gives no value, a value-type return such as an int HRESULT becomes its
        // default, 0, which is S_OK.
        if (result == null && type.IsValueType && type != typeof(void)) result = Activator.CreateInstance(type);
        return new ReturnMessage(result, args, args.Length, call.LogicalCallContext, call);
    }

    protected virtual object Call(string method, object[] args) { return null; }
}

/// <summary>A text buffer (IVsTextLines) holding the document's text as lines.</summary>
class TextBuffer : HostObject
{
    public string Text;
    public readonly IVsTextLines Proxy;

    public TextBuffer(string text) : base(typeof(IVsTextLines))
    {
        Text = text;
        Proxy = (IVsTextLines)GetTransparentProxy();
    }

    /// <summary>
    /// The text is split on '\n' only, so in text with "\r\n" each line keeps its '\r' and counts
    /// it in its length.
    /// </summary>
    string[] Lines { get { return Text.Split('\n'); } }

    /// <summary>
    /// Each earlier line adds its length plus one for its '\n'. With lines "ab" and "cde", position
    /// (1, 2) gives 3 + 2 = 5.
    /// </summary>
    int Offset(int line, int index)
    {
        int offset = 0;
        for (int i = 0; i < line; i++) offset += Lines[i].Length + 1;
        return offset + index;
    }

    protected override object Call(string method, object[] a)
    {
        switch (method)
        {
            case "GetLineCount": a[0] = Lines.Length; break;
            case "GetLengthOfLine": a[1] = Lines[(int)a[0]].Length; break;
            // Gives the position just past the end of the text: the last line's index and that
            // line's full length.
            case "GetLastLineIndex": a[0] = Lines.Length - 1; a[1] = Lines[Lines.Length - 1].Length; break;
            case "GetLineText":
                int start = Offset((int)a[0], (int)a[1]);
                // The end position is exclusive: the text runs from the start offset up to, but
                // not including, the end offset.
                a[4] = Text.Substring(start, Offset((int)a[2], (int)a[3]) - start);
                break;
            case "ReplaceLines":
                int from = Offset((int)a[0], (int)a[1]), to = Offset((int)a[2], (int)a[3]);
                // Reads the given number of characters from the native pointer and puts them in
                // place of the span between the two offsets.
                Text = Text.Substring(0, from) + Marshal.PtrToStringAuto((IntPtr)a[4], (int)a[5]) + Text.Substring(to);
                break;
        }
        return null;
    }
}
