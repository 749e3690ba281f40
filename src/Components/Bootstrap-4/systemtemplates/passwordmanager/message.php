<div class="container p-3">
	<div class="card">
		<div class="card-header">
			<h4><?php echo htmlspecialchars($title); ?></h4>
		</div>
		<div class="card-body">
			<p><?php echo htmlspecialchars($message); ?></p>
			<a class="btn btn-primary" href="<?php echo set_url(''); ?>">Back to Login</a>
		</div>
	</div>
</div>
