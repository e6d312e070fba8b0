// The two interop types of the animated-GIF ActiveX control that the other files of this
// wrapper use: AniGIF, the coclass interface that AniGIFClass implements, and
// IAniGIFEvents_Event, the events interface that AniGIFClass and IAniGIFEvents_EventProvider
// implement.
namespace AniGIFCtrl
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The control as COM clients name it: its methods come from IAniGIF and its events from
    /// IAniGIFEvents_Event. It carries IAniGIF's GUID, and CoClass makes "new AniGIF()" create an
    /// AniGIFClass.
    /// </summary>
    [ComImport, Guid("82351440-9094-11D1-A24B-00A0C932C7DF"), CoClass(typeof(AniGIFClass))]
    public interface AniGIF : IAniGIF, IAniGIFEvents_Event
    {
    }

    /// <summary>
    /// The events of IAniGIFEvents as .NET events. IAniGIFEvents_EventProvider serves each one: an
    /// added handler gets a sink on the control's connection point, a removed one gives it back.
    /// </summary>
    [ComEventInterface(typeof(IAniGIFEvents), typeof(IAniGIFEvents_EventProvider)), TypeLibType((short) 0x10), ComVisible(false)]
    public interface IAniGIFEvents_Event
    {
        event IAniGIFEvents_StepEventHandler Step;
        event IAniGIFEvents_ReadFinishedEventHandler ReadFinished;
        event IAniGIFEvents_PlayFinishedEventHandler PlayFinished;
        event IAniGIFEvents_ClickEventHandler Click;
        event IAniGIFEvents_KeyDownEventHandler KeyDown;
        event IAniGIFEvents_KeyUpEventHandler KeyUp;
        event IAniGIFEvents_KeyPressEventHandler KeyPress;
        event IAniGIFEvents_DblClickEventHandler DblClick;
        event IAniGIFEvents_MouseDownEventHandler MouseDown;
        event IAniGIFEvents_MouseMoveEventHandler MouseMove;
        event IAniGIFEvents_MouseUpEventHandler MouseUp;
    }

    /// <summary>
    /// The provider's add_ and remove_ methods are the accessors of the events above.
    /// </summary>
    internal sealed partial class IAniGIFEvents_EventProvider
    {
        event IAniGIFEvents_StepEventHandler IAniGIFEvents_Event.Step { add { add_Step(value); } remove { remove_Step(value); } }
        event IAniGIFEvents_ReadFinishedEventHandler IAniGIFEvents_Event.ReadFinished { add { add_ReadFinished(value); } remove { remove_ReadFinished(value); } }
        event IAniGIFEvents_PlayFinishedEventHandler IAniGIFEvents_Event.PlayFinished { add { add_PlayFinished(value); } remove { remove_PlayFinished(value); } }
        event IAniGIFEvents_ClickEventHandler IAniGIFEvents_Event.Click { add { add_Click(value); } remove { remove_Click(value); } }
        event IAniGIFEvents_KeyDownEventHandler IAniGIFEvents_Event.KeyDown { add { add_KeyDown(value); } remove { remove_KeyDown(value); } }
        event IAniGIFEvents_KeyUpEventHandler IAniGIFEvents_Event.KeyUp { add { add_KeyUp(value); } remove { remove_KeyUp(value); } }
        event IAniGIFEvents_KeyPressEventHandler IAniGIFEvents_Event.KeyPress { add { add_KeyPress(value); } remove { remove_KeyPress(value); } }
        event IAniGIFEvents_DblClickEventHandler IAniGIFEvents_Event.DblClick { add { add_DblClick(value); } remove { remove_DblClick(value); } }
        event IAniGIFEvents_MouseDownEventHandler IAniGIFEvents_Event.MouseDown { add { add_MouseDown(value); } remove { remove_MouseDown(value); } }
        event IAniGIFEvents_MouseMoveEventHandler IAniGIFEvents_Event.MouseMove { add { add_MouseMove(value); } remove { remove_MouseMove(value); } }
        event IAniGIFEvents_MouseUpEventHandler IAniGIFEvents_Event.MouseUp { add { add_MouseUp(value); } remove { remove_MouseUp(value); } }
    }
}
