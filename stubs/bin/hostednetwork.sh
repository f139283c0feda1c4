# Shared by the stand-ins of the hosted network scripts in this folder: the hosted network's
# state (mode, ssid, key, status), one key=value a line in hostednetwork.state beside them.
state="$(dirname "$0")/hostednetwork.state"
set_state() {
    touch "$state"
    { grep -v "^$1=" "$state"; echo "$1=$2"; } > "$state.new"
    mv "$state.new" "$state"
}
