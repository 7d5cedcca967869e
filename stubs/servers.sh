# Starts and stops the stand-in servers on loopback (sourced by tests/run.sh and start.sh).
#   start_servers <work folder> <sql port> <projectws port>   (the solution must be built)
#   stop_servers
# Sets IXLEZA_SQL, IXLEZA_SQL_DB, IXLEZA_PWS, IXLEZA_PWS_OUTBOX, IXLEZA_CNB (ČNB rates stand-in on TEST_CNB_PORT, default 14480),
# IXLEZA_TECDOC (TecDoc catalogue stand-in on TEST_TECDOC_PORT, default 14490).
SERVER_PIDS=()

target_path() { dotnet msbuild "$1" -getProperty:TargetPath; }

wait_for_line() { # file text pid
  for _ in $(seq 1 300); do
    grep -q "$2" "$1" 2>/dev/null && return 0
    kill -0 "$3" 2>/dev/null || { cat "$1"; return 1; }
    sleep 0.2
  done
  cat "$1"; return 1
}

start_servers() {
  local dir=$1 sqlport=$2 pwsport=$3
  mkdir -p "$dir/sql" "$dir/pws"
  local inits=()
  for f in db/schema.sql db/parts/*.sql db/seed.sql; do [ -f "$f" ] && inits+=(--init "$f"); done
  # The program's web service URL (global setting 808810301) names the ProjectWS stand-in started below.
  echo "UPDATE SETTING_Global SET SET_VALUE = 'http://127.0.0.1:$pwsport' WHERE SET_ID = 808810301" >"$dir/pws-url.sql"
  inits+=(--init "$dir/pws-url.sql")
  dotnet "$(target_path stubs/SqlServer/SqlServer.vbproj)" --port "$sqlport" --data "$dir/sql" "${inits[@]}" >"$dir/sql.log" 2>&1 &
  SERVER_PIDS+=($!)
  wait_for_line "$dir/sql.log" "ready on" $! || return 1
  dotnet "$(target_path stubs/ProjectWS/ProjectWS.vbproj)" --port "$pwsport" --storage "$dir/pws/storage" \
    --outbox "$dir/pws/outbox" --users-db "$dir/sql/IXLEZA.db" >"$dir/pws.log" 2>&1 &
  SERVER_PIDS+=($!)
  wait_for_line "$dir/pws.log" "ProjectWS ready" $! || return 1
  # ČNB daily rates stand-in; port from TEST_CNB_PORT.
  local cnbport=${TEST_CNB_PORT:-14480}
  dotnet "$(target_path stubs/CnbRates/CnbRates.vbproj)" --port "$cnbport" >"$dir/cnb.log" 2>&1 &
  SERVER_PIDS+=($!)
  wait_for_line "$dir/cnb.log" "CnbRates ready" $! || return 1
  export IXLEZA_CNB="http://127.0.0.1:$cnbport"
  # TecDoc catalogue stand-in; port from TEST_TECDOC_PORT (the seeded TecDoc URL setting 60000108 names 14490).
  local tecdocport=${TEST_TECDOC_PORT:-14490}
  dotnet "$(target_path stubs/TecDoc/TecDoc.vbproj)" --port "$tecdocport" >"$dir/tecdoc.log" 2>&1 &
  SERVER_PIDS+=($!)
  wait_for_line "$dir/tecdoc.log" "TecDoc ready" $! || return 1
  export IXLEZA_TECDOC="http://127.0.0.1:$tecdocport/"
  export IXLEZA_SQL="127.0.0.1,$sqlport" IXLEZA_SQL_DB=IXLEZA
  export IXLEZA_PWS="http://127.0.0.1:$pwsport" IXLEZA_PWS_OUTBOX="$dir/pws/outbox"
}

stop_servers() {
  for p in "${SERVER_PIDS[@]}"; do kill "$p" 2>/dev/null || true; done
  wait 2>/dev/null || true
}
