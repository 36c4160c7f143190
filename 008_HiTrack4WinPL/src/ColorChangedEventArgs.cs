/*
 * Carries one color in both RGB and HSV form as event data; the constructor sets both values and
 * the properties only read them.
 */
using System;
using System.Windows.Forms;

 public class ColorChangedEventArgs : EventArgs {

     private ColorHandler.RGB mRGB;
     private ColorHandler.HSV mHSV;

     public ColorChangedEventArgs(ColorHandler.RGB RGB, ColorHandler.HSV HSV) {
         this.mRGB = RGB;
         this.mHSV = HSV;
     }

     public ColorHandler.RGB RGB {
         get { return mRGB; }
     }

     public ColorHandler.HSV HSV {
         get { return mHSV; }
     }

 }
