namespace CameraManagerNet {
	public class sCameraResolutionM
    {
        /// <summary>
        /// An all-zero instance stands for no resolution chosen.
        /// </summary>
        public sCameraResolutionM(){
            ResolutionID = 0;
            Width = 0;
            Height = 0;
        }
    	/// <summary>
    	/// The ID should come from a resolution the camera lists. Width and height are not checked
    	/// against it.
    	/// </summary>
    	public sCameraResolutionM(int ID, int width, int height){
            ResolutionID = ID;
            Width = width;
            Height = height;
        }
		public int ResolutionID;			//< Resolution identifier from valid settings enumerated by camera.	
		public int Width;			//< Width in pixels.
		public int Height;			//< Height in pixels.

    }
}
