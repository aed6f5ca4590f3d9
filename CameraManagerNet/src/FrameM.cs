/*
 * Wraps a native frame pointer supplied by the caller. Each call for geometry, timing, objects and
 * image data is forwarded to the native frame. Nothing is cached, so every member reads live
 * through the pointer. Dispose calls the native Release once and then clears the pointer. After
 * that, any member other than Dispose would dereference null, so the instance must not be used.
 */
using System;

namespace CameraManagerNet {
    public unsafe class FrameM : IDisposable {
        internal CameraLibrary.Frame* m_Frame;

        /// <summary>
        /// Stores the pointer as given, without a null check. From then on, this wrapper is the one
        /// that calls Release in Dispose.
        /// </summary>
        public FrameM(CameraLibrary.Frame* frm)
        {
            m_Frame = frm;
        }

        private void destroy()
        {
            m_Frame->Release();
        }
        
        /// <summary>
        /// Returns null when the native frame yields no object for index. Otherwise it returns a
        /// non-owning ObjectM over the same native object, which is only usable while this frame is
        /// undisposed.
        /// </summary>
        public ObjectM Object(int index)
        {
            CameraLibrary.cObject* obj = m_Frame->Object(index);
            if(obj == null){
                return null;
            }

            return new ObjectM(obj);
        }
        public int Width {
            get{
                return m_Frame->Width();
            }
        }

        public int Height {
            get{
                return m_Frame->Height();
            }
        }

        public int Left {
            get{
                return m_Frame->Left();
            }
        }

        public int Top {
            get{
                return m_Frame->Top();
            }
        }

        public int Right {
            get{
                return m_Frame->Right();
            }
        }

        public int Bottom {
            get{
                return m_Frame->Bottom();
            }
        }

        public float Scale {
            get{
                return m_Frame->Scale();
            }
        }

        public double TimeStamp {
            get{
                return m_Frame->TimeStamp();
            }
        }

        public int ObjectCount()
        {
            return m_Frame->ObjectCount();
        }

        public int FrameID()
        {
            return m_Frame->FrameID();
        }

        /// <summary>
        /// The cast is by number, so a native value with no eVideoModeM member comes back as an
        /// unnamed enum value rather than failing.
        /// </summary>
        public CoreM.eVideoModeM FrameType()
        {
            return (CoreM.eVideoModeM)m_Frame->FrameType();
        }

        public int MJPEGQuality()
        {
            return m_Frame->MJPEGQuality();
        }

        public bool IsInvalid()
        {
            return m_Frame->IsInvalid();
        }

        public bool IsEmpty()
        {
            return m_Frame->IsEmpty();
        }

        public bool IsGrayscale()
        {
            return m_Frame->IsGrayscale();
        }
        
        public bool IsSynchInfoValid{
          get{
              return m_Frame->IsSynchInfoValid();
          }
        }

        public bool IsTimeCodeValid{
          get{
            return m_Frame->IsTimeCodeValid();
          }
        }

        public bool IsExternalLocked{
          get{
            return m_Frame->IsExternalLocked();
          }
        }

        public bool IsRecording{
          get{
            return m_Frame->IsRecording();
          }
        }

        public double HardwareTimeStampValue{
          get{
            return m_Frame->HardwareTimeStampValue();
          }
        }

        public ulong HardwareTimeStamp{
          get{
            return m_Frame->HardwareTimeStamp();
          }
        }

        public bool IsHardwareTimeStamp{
          get{
            return m_Frame->IsHardwareTimeStamp();
          }          
        }

        public uint HardwareTimeFreq{
          get{
            return m_Frame->HardwareTimeFreq();
          }
        }

        public bool MasterTimingDevice{
          get{
            return m_Frame->MasterTimingDevice();
          }
        }

        public int CompressedImageSize{
          get{
            return m_Frame->CompressedImageSize();
          }
        }

        /// <summary>
        /// Writes through the caller's raw buffer pointer. BufferSize is passed along, and the
        /// returned int comes straight from the native call.
        /// </summary>
        public int CompressedImage(IntPtr buffPtr, int BufferSize)
        {
          return m_Frame->CompressedImage((byte*)buffPtr.ToPointer(), BufferSize);
        }

        /// <summary>
        /// IntPtr.Zero means the native frame returned no grayscale pointer. Otherwise the raw
        /// pointer is wrapped as is.
        /// </summary>
        public IntPtr GetGrayscaleData()
        {
          byte* data = m_Frame->GetGrayscaleData();
          if (data == null){
            return IntPtr.Zero;
          }

          return new IntPtr(data);
        }

        public int GetGrayscaleDataSize()
        {
          return m_Frame->GetGrayscaleDataSize();
        }

        public void SetObjectCount(int Count)
        {
          m_Frame->SetObjectCount(Count);
        }

        public void RemoveObject(int Index)
        {
            m_Frame->RemoveObject(Index);
        }

        /// <summary>
        /// The buffer goes down as sbyte*, unlike the byte* used by CompressedImage. The caller
        /// must supply a width, height, span and bits per pixel that match the buffer.
        /// </summary>
        public void Rasterize(uint Width, uint Height, uint Span, uint BitsPerPixel, IntPtr buffPtr){

        m_Frame->Rasterize(Width, Height, Span, BitsPerPixel, (sbyte*)buffPtr.ToPointer());
        }

        private void finalize()
        {
            m_Frame->Release();
        }

    /// <summary>
    /// Both branches call Release once; the pointer is cleared, so a second Dispose does nothing.
    /// </summary>
    protected virtual void Dispose(bool disposing)
    {
        // A null pointer means the frame was already disposed or was built from null, so Release
        // is not repeated.
        if (m_Frame == null){
            return;
        }
        if (disposing){
            destroy();
        }else{
            finalize();
        }
        m_Frame = null;
    }

    public void Dispose()
    {
        Dispose(true);
        GC.SuppressFinalize(this);
    }
    }
}
