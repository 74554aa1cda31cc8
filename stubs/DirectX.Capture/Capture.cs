// Stand-in for the outside camera-capture library DirectX.Capture, written from the program's
// callers. No capture device is reached from here: the device lists are empty, and a capture
// cannot be opened without one.
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace DirectX.Capture
{
    /// <summary>A capture device.</summary>
    public class Filter
    {
        internal Filter()
        {
        }
    }

    public class FilterCollection
    {
        private readonly List<Filter> _items = new List<Filter>();

        internal FilterCollection()
        {
        }

        public int Count
        {
            get { return _items.Count; }
        }

        public Filter this[int index]
        {
            get { return _items[index]; }
        }
    }

    /// <summary>The capture devices of the machine; the stand-in finds none.</summary>
    public class Filters
    {
        private readonly FilterCollection _videoInputDevices = new FilterCollection();

        public FilterCollection VideoInputDevices
        {
            get { return _videoInputDevices; }
        }
    }

    /// <summary>A capture from a video device, with a preview window and frame grabbing.</summary>
    public class Capture
    {
        public delegate void FrameCapHandler(PictureBox Frame);

#pragma warning disable CS0067 // raised only by a grabbed frame, and no device gives one here
        public event FrameCapHandler FrameCaptureComplete;
#pragma warning restore CS0067

        public Capture(Filter videoDevice, Filter audioDevice)
        {
            if (videoDevice == null && audioDevice == null)
                throw new ArgumentException("The videoDevice and/or the audioDevice parameter must be set to a valid Filter.");
        }

        public Control PreviewWindow { get; set; }

        /// <summary>Grabs one frame for FrameCaptureComplete. No video device can be opened from
        /// this stand-in, so it fails as a capture without one does.</summary>
        public void CaptureFrame()
        {
            throw new InvalidOperationException("No video capture device is available.");
        }
    }
}
