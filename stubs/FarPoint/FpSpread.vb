' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread), which can't be had here.
