namespace ElveTra.My {
}
