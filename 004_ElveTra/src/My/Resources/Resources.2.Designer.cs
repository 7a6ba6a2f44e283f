namespace ElveTra.My.Resources {
}
