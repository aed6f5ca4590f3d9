/*
 * Defines the video mode numbers shared with the native layer. It also provides a wrapper that
 * exposes a native distortion model's fields as read-write properties. Each property goes straight
 * through the pointer, with no copy and no validation.
 */
using System;

namespace CameraManagerNet {
  public unsafe class CoreM{
    /// <summary>
    /// FrameM.FrameType casts these values numerically from the native frame type, so each number
    /// must stay equal to its native counterpart. No member has the value 7.
    /// </summary>
    public enum eVideoModeM {SegmentMode = 0, GrayscaleMode = 1, ObjectMode = 2, InterleavedGrayscaleMode = 3, PrecisionMode = 4, BitPackedPrecisionMode = 5, MJPEGMode = 6, RawColorMode = 8, VideoMode = 9, SynchronizationTelemetry = 99, VideoModeCount=100, UnknownMode=101 }

    public CoreM(){
    }

    public class DistortionModelM : IDisposable{
        /// <summary>
        /// Every property reads or writes through this pointer, so it must point to a live native
        /// model before any access. Nothing here allocates or frees it.
        /// </summary>
        internal CameraLibrary.Core.DistortionModel* m_DistortionModel;

        public bool Distort{
            set{
                m_DistortionModel->Distort=value;
            }
            get{
                return m_DistortionModel->Distort;
            }
        }

    public double LensCenterX{
        set{
          m_DistortionModel->LensCenterX = value;
        }
        get{
          return m_DistortionModel->LensCenterX;
        }
    }

    public double LensCenterY{
        set{
          m_DistortionModel->LensCenterY = value;
        }
        get{
          return m_DistortionModel->LensCenterY;
        }
    }

    public double HorizontalFocalLength{
      set{
        m_DistortionModel->HorizontalFocalLength = value;
      }
      get{
        return m_DistortionModel->HorizontalFocalLength;
      }
    }

    public double VerticalFocalLength{
      set{
        m_DistortionModel->VerticalFocalLength = value;
      }
      get{
        return m_DistortionModel->VerticalFocalLength;
      }
    }

    public double KC1{
      set{
        m_DistortionModel->KC1 = value;
      }
      get{
        return m_DistortionModel->KC1;
      }
    }

    public double KC2{
      set{
        m_DistortionModel->KC2 = value;
      }
      get{
        return m_DistortionModel->KC2;
      }
    }

    public double KC3{
      set{
        m_DistortionModel->KC3 = value;
      }
      get{
        return m_DistortionModel->KC3;
      }
    }

    /// <summary>
    /// Tangential is indexed like an array, and this property and Tangential1 expose its elements 0
    /// and 1.
    /// </summary>
    public double Tangential0{
      set{
        m_DistortionModel->Tangential[0]=value;
      }
      get{
        return m_DistortionModel->Tangential[0];
      }
    }
    
    public double Tangential1{
      set{
        m_DistortionModel->Tangential[1]=value;
      }
      get{
        return m_DistortionModel->Tangential[1];
      }
    }


    /// <summary>
    /// Empty, so Dispose releases nothing and the native model is not freed by this wrapper.
    /// </summary>
    private void finalize(){
    }

    protected virtual void Dispose(bool disposing){
        if (disposing){
            finalize();
        }
    }

    public void Dispose(){
        Dispose(true);
        GC.SuppressFinalize(this);
    }
  }
  }
}
