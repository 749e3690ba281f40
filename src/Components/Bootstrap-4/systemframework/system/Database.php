<?php
/**
 * PDO access for the database types of config.php: mysql, pgsql, sqlite, sqlsrv.
 */
class Database
{
	private static $instance = null;
	public $pdo;
	public $type;

	public static function instance()
	{
		if (self::$instance === null) {
			self::$instance = new Database();
		}
		return self::$instance;
	}

	public function __construct()
	{
		$this->type = strtolower(DB_TYPE);
		$options = array(PDO::ATTR_ERRMODE => PDO::ERRMODE_EXCEPTION, PDO::ATTR_DEFAULT_FETCH_MODE => PDO::FETCH_ASSOC);
		$port = trim(DB_PORT);
		if ($this->type == 'pgsql') {
			$dsn = 'pgsql:host=' . DB_HOST . ($port != '' ? ';port=' . $port : '') . ';dbname=' . DB_NAME;
		} elseif ($this->type == 'sqlite') {
			$file = DB_NAME;
			if (!preg_match('#^([a-zA-Z]:)?[\\\\/]#', $file)) {
				$file = ROOT . $file;
			}
			$dsn = 'sqlite:' . $file;
		} elseif ($this->type == 'sqlsrv') {
			$host = DB_HOST;
			if ($port != '' && strpos($host, ',') === false) {
				$host .= ',' . $port;
			}
			$dsn = 'sqlsrv:Server=' . $host . ';Database=' . DB_NAME;
		} else {
			$this->type = 'mysql';
			$dsn = 'mysql:host=' . DB_HOST . ($port != '' ? ';port=' . $port : '') . ';dbname=' . DB_NAME . (DB_CHARSET != '' ? ';charset=' . DB_CHARSET : '');
		}
		$this->pdo = new PDO($dsn, DB_USERNAME, DB_PASSWORD, $options);
	}

	/** Quotes a table or column name; "table.field" is quoted part by part. */
	public function quote_ident($name)
	{
		$parts = explode('.', str_replace(array('`', '"', '[', ']'), '', $name));
		foreach ($parts as $i => $part) {
			if ($this->type == 'mysql') {
				$parts[$i] = '`' . $part . '`';
			} elseif ($this->type == 'sqlsrv') {
				$parts[$i] = '[' . $part . ']';
			} else {
				$parts[$i] = '"' . $part . '"';
			}
		}
		return implode('.', $parts);
	}

	public function query($sql, $params = array())
	{
		$stmt = $this->pdo->prepare($sql);
		$stmt->execute(array_values($params));
		return $stmt->fetchAll();
	}

	public function query_row($sql, $params = array())
	{
		$rows = $this->query($sql, $params);
		return (count($rows) > 0 ? $rows[0] : null);
	}

	public function query_value($sql, $params = array())
	{
		$stmt = $this->pdo->prepare($sql);
		$stmt->execute(array_values($params));
		return $stmt->fetchColumn();
	}

	public function execute($sql, $params = array())
	{
		$stmt = $this->pdo->prepare($sql);
		$stmt->execute(array_values($params));
		return $stmt->rowCount();
	}

	/** Runs any statement (a page's model action, e.g. an UPDATE): the rows of a query, otherwise the number of rows changed. */
	public function rawQuery($sql, $params = array())
	{
		$stmt = $this->pdo->prepare($sql);
		$stmt->execute(array_values($params));
		return ($stmt->columnCount() > 0 ? $stmt->fetchAll() : $stmt->rowCount());
	}

	/** Inserts one row and returns the new key value (or true when the table gives none). */
	public function insert($table, $data, $primarykey = '')
	{
		$cols = array();
		$marks = array();
		foreach ($data as $col => $val) {
			$cols[] = $this->quote_ident($col);
			$marks[] = '?';
		}
		$sql = 'INSERT INTO ' . $this->quote_ident($table) . ' (' . implode(', ', $cols) . ') ';
		if ($this->type == 'sqlsrv' && $primarykey != '') {
			$sql .= 'OUTPUT INSERTED.' . $this->quote_ident($primarykey) . ' ';
		}
		$sql .= 'VALUES (' . implode(', ', $marks) . ')';
		if ($this->type == 'pgsql' && $primarykey != '') {
			$sql .= ' RETURNING ' . $this->quote_ident($primarykey);
		}
		$stmt = $this->pdo->prepare($sql);
		$stmt->execute(array_values($data));
		if (($this->type == 'pgsql' || $this->type == 'sqlsrv') && $primarykey != '') {
			return $stmt->fetchColumn();
		}
		$id = $this->pdo->lastInsertId();
		if (!$id && $primarykey != '' && isset($data[$primarykey])) {
			$id = $data[$primarykey];
		}
		return ($id ? $id : true);
	}

	/** Updates the rows matching $where (SQL with ? marks) and returns the number changed. */
	public function update($table, $data, $where, $params = array())
	{
		$sets = array();
		foreach ($data as $col => $val) {
			$sets[] = $this->quote_ident($col) . ' = ?';
		}
		if (count($sets) == 0) {
			return 0;
		}
		$sql = 'UPDATE ' . $this->quote_ident($table) . ' SET ' . implode(', ', $sets) . ' WHERE ' . $where;
		return $this->execute($sql, array_merge(array_values($data), array_values($params)));
	}

	public function delete($table, $where, $params = array())
	{
		return $this->execute('DELETE FROM ' . $this->quote_ident($table) . ' WHERE ' . $where, $params);
	}

	/** The LIMIT clause of this database type; sqlsrv needs an ORDER BY before it. */
	public function limit_sql($limit, $offset = 0)
	{
		$limit = intval($limit);
		$offset = max(0, intval($offset));
		if ($this->type == 'sqlsrv') {
			return ' OFFSET ' . $offset . ' ROWS FETCH NEXT ' . $limit . ' ROWS ONLY';
		}
		return ' LIMIT ' . $limit . ' OFFSET ' . $offset;
	}

	/** A search condition on a column ("?" is the value); pgsql compares the text of the column. */
	public function search_condition($field, $operator)
	{
		if ($this->type == 'pgsql') {
			$field = 'CAST(' . $field . ' AS TEXT)';
		}
		return $field . ' ' . $operator . ' ?';
	}
}
