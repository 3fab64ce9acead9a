' Stand-in for the maker's shared libraries (pelnodexModCommon and the rest), which can't be had here.
