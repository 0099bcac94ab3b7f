/*
 * Tests for the AxVideoGrabberNET wrapper, calling its event multicaster directly as the control
 * would. Each call must raise the wrapper's matching .NET event with the wrapper as sender and the
 * call's arguments on the event args. Values a handler sets for ref arguments must return to the
 * caller. A control member called on a wrapper with no created control must throw
 * InvalidActiveXStateException naming the member.
 */
using System;
using System.Windows.Forms;
using AxVidgrab_NET;
using Xunit;

namespace Tests
{
    public class AxVidgrabTests
    {
        [Fact]
        public void LogRaisedBySinkReachesHandlerWithItsData()
        {
            var grabber = new AxVideoGrabberNET();
            object sender = null; IVideoGrabberNETEvents_OnLogEvent got = null;
            grabber.OnLog += (s, e) => { sender = s; got = e; };
            // The log type is a cast number, and the test only checks that it arrives unchanged
            // alongside the two strings.
            new AxVideoGrabberNETEventMulticaster(grabber).OnLog((Vidgrab_NET.TxLogType)2, "warning", "no signal");
            Assert.Same(grabber, sender);
            Assert.Equal(new object[] { (Vidgrab_NET.TxLogType)2, "warning", "no signal" }, new object[] { got.logType, got.severity, got.infoMsg });
        }

        [Fact]
        public void AuthenticationValuesSetByHandlerGoBackToControl()
        {
            var grabber = new AxVideoGrabberNET();
            grabber.OnAuthenticationNeeded += (s, e) => { e.userName = "cam"; e.password = "secret"; };
            string user = "", password = "";
            // user and password go in empty and must come back holding what the handler set on the
            // event args.
            new AxVideoGrabberNETEventMulticaster(grabber).OnAuthenticationNeeded(0, "realm", "server", ref user, ref password);
            Assert.Equal(new[] { "cam", "secret" }, new[] { user, password });
        }

        [Fact]
        public void ResizeVideoRaisedBySinkReachesHandler()
        {
            var grabber = new AxVideoGrabberNET();
            IVideoGrabberNETEvents_OnResizeVideoEvent got = null;
            grabber.OnResizeVideo += (s, e) => got = e;
            new AxVideoGrabberNETEventMulticaster(grabber).OnResizeVideo(640, 480);
            Assert.Equal(new[] { 640, 480 }, new[] { got.sourceWidth, got.sourceHeight });
        }

        [Fact]
        public void MouseDownAndDiskFullReachTheWrappersEvents()
        {
            var grabber = new AxVideoGrabberNET();
            int x = -1, diskFull = 0;
            grabber.OnMouseDown += (s, e) => x = e.x;
            grabber.OnDiskFull += (s, e) => diskFull++;
            var sink = new AxVideoGrabberNETEventMulticaster(grabber);
            // Only x is recorded; the button, cast from a number, and the window and y values are
            // not checked.
            sink.OnMouseDown(0, (Vidgrab_NET.TxMouseButton)1, 12, 34);
            sink.OnDiskFull();
            Assert.Equal(12, x);
            Assert.Equal(1, diskFull);
        }

        [Fact]
        public void MemberCalledWithoutControlThrowsNamingIt()
        {
            // This wrapper is never sited or created, so no control stands behind it when
            // StartPreview is called.
            var grabber = new AxVideoGrabberNET();
            var ex = Assert.Throws<AxHost.InvalidActiveXStateException>(() => grabber.StartPreview());
            Assert.Contains("StartPreview", ex.ToString());
        }
    }
}
