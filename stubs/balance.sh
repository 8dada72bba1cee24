#!/bin/sh
# Stand-in for the weighing balance (a device): a pseudo-terminal whose other end is linked at a
# port name that the program lists (default /dev/ttyS20). Every command line it reads (ending in
# CR LF) is answered with the next line of the readings file, ended by CR LF. It keeps serving
# when the program closes and reopens the port.
# Usage: stubs/balance.sh READINGS [PORT]
if [ "$1" = --answer ]; then
    count=$(grep -c "" "$readings")
    while IFS= read -r command; do
        n=$(( $(cat "$state") % count + 1 ))
        echo $n > "$state"
        printf '%s\r\n' "$(sed -n "${n}p" "$readings" | tr -d '\r')"
    done
    exit
fi
readings=$(realpath "$1")
port=${2:-/dev/ttyS20}
state=$(mktemp)
echo 0 > "$state"
export readings state
trap 'rm -f "$state" "$port"; exit' INT TERM
while :; do
    socat pty,raw,echo=0,link="$port",wait-slave EXEC:"$(realpath "$0") --answer"
done
