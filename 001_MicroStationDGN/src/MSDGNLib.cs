namespace MicroStationDGN{
	#pragma warning disable 1591
}
