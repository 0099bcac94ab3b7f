/*
 * Checks that AxImageBox events, raised through AxImageBoxEventMulticaster as the ActiveX
 * control's sink would raise them, reach subscribed handlers with the box as sender and the
 * event's arguments. A removed handler must not run. Calling a control member before any ActiveX
 * control exists must throw. No test creates the underlying control, so only the wrapper's own
 * code runs.
 */
using System;
using System.Windows.Forms;
using AxcsXImage;
using Xunit;

namespace Tests
{
    public class ImageBoxTests
    {
        [Fact]
        public void PlainEventRaisedBySinkReachesHandler()
        {
            var box = new AxImageBox();
            object sender = null;
            box.OnAcquireFinish += (s, e) => sender = s;
            new AxImageBoxEventMulticaster(box).OnAcquireFinish();
            Assert.Same(box, sender);
        }

        [Fact]
        public void MouseEventRaisedBySinkCarriesItsData()
        {
            var box = new AxImageBox();
            IImageBoxEvents_OnMouseDownEvent got = null;
            box.OnMouseDown += (s, e) => got = e;
            new AxImageBoxEventMulticaster(box).OnMouseDown(1, 2, 30, 40);
            // The four sink arguments map in order to button, shift, x and y.
            Assert.Equal(new[] { 1, 2, 30, 40 }, new[] { got.button, got.shift, got.x, got.y });
        }

        [Fact]
        public void RemovedHandlerIsNotCalled()
        {
            var box = new AxImageBox();
            int calls = 0;
            EventHandler handler = (s, e) => calls++;
            box.OnClick += handler;
            box.OnClick -= handler;
            new AxImageBoxEventMulticaster(box).OnClick();
            Assert.Equal(0, calls);
        }

        [Fact]
        public void MemberCalledWithoutControlThrowsNamingIt()
        {
            var box = new AxImageBox();
            // The box is never sited or created, so Acquire has no control to call, and the
            // exception text must name the member.
            var ex = Assert.Throws<AxHost.InvalidActiveXStateException>(() => box.Acquire());
            Assert.Contains("Acquire", ex.ToString());
        }
    }
}
