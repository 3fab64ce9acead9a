' Stand-ins for DevComponents DotNetBar, DevExpress, CefSharp and the maker's DevExpressLib, which can't be had here.
